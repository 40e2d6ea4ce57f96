using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps prodotticanoni rows to their parent prodottiinterno and fixes the storage precision of
    /// the money fields.
    /// </summary>
    public class prodotticanoni : IEntityTypeConfiguration<Libreria.Model.prodotticanoni>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prodotticanoni> modelBuilder)
        {

            // prodottiinterno declares this same link from bridator side, so both must keep the same
            // navigations and IdProdottiInterno as the foreign key.
            modelBuilder.HasOne<Libreria.Model.prodottiinterno>(z => z.prodottiinterno).
            WithMany(z => z.prodotticanoni).
            HasForeignKey(z => z.IdProdottiInterno);

            // Precision 6, scale 2 holds values up to 9999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Sconto).HasPrecision(6, 2);

          


        }
    }

}
