using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps prodottiinterno to bridator customer and to two separate articoli links, plus bridator assistenza
    /// and prodotticanoni children.
    /// </summary>
    public class prodottiinterno : IEntityTypeConfiguration<Libreria.Model.prodottiinterno>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prodottiinterno> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.clientiinterno>(z => z.clientiinterno).
            WithMany(z => z.prodottiinterno).
            HasForeignKey(z => z.IdClientiInterno);

            modelBuilder.HasOne<Libreria.Model.articoli>(z => z.articoli).
            WithMany(z => z.prodottiinterno).
            HasForeignKey(z => z.IdArticoli);

            // This second link to articoli needs bridator own navigation pair and
            // IdArticoliFatturazione as the key, because two navigations to the same type cannot
            // be paired by convention.
            modelBuilder.HasOne<Libreria.Model.articoli>(z => z.articoli_IdArticoliFatturazione).
            WithMany(z => z.prodottiinterno_IdArticoliFatturazione).
            HasForeignKey(z => z.IdArticoliFatturazione);

            modelBuilder.HasMany<Libreria.Model.assistenza>(z => z.assistenza).
            WithOne(z => z.prodottiinterno).
            HasForeignKey(z => z.IdProdottiInterno);

            // prodotticanoni configures this link from bridator side as well, so the two must stay
            // consistent.
            modelBuilder.HasMany<Libreria.Model.prodotticanoni>(z => z.prodotticanoni).
            WithOne(z => z.prodottiinterno).
            HasForeignKey(z => z.IdProdottiInterno);


            // Precision 6, scale 2 caps the value at 9999.99.
            modelBuilder.Property(x => x.ImportoLicenza).HasPrecision(6, 2);


        }
    }

}
