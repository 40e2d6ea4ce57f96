using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a discount category that articles reference twice, once for sales and once for
    /// purchases.
    /// </summary>
    public class categoriasconto : IEntityTypeConfiguration<Libreria.Model.categoriasconto>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.categoriasconto> modelBuilder)
        {
            // Each article key gets bridator own navigation pair so EF Core can tell the two links
            // apart instead of failing on an ambiguous relationship.
            modelBuilder.HasMany(z => z.articoli_IdCategoriaScontoVendita)
                        .WithOne(z => z.categoriasconto_IdCategoriaScontoVendita)
                        .HasForeignKey(z => z.IdCategoriaScontoVendita);

            modelBuilder.HasMany(z => z.articoli_IdCategoriaScontoAcquisti)
                        .WithOne(z => z.categoriasconto_IdCategoriaScontoAcquisti)
                        .HasForeignKey(z => z.IdCategoriaScontoAcquisti);

            // Warehouse discount rows link through a single key.
            modelBuilder.HasMany(z => z.scontimagazzino)
                        .WithOne(z => z.categoriasconto)
                        .HasForeignKey(z => z.IdCategoriaSconto);
        }
    }
}
