/*
 * Configures dettagliolistinoparcella for EF Core with one many-to-one relationship and a decimal
 * precision for Prezzo, and the header lists its lines in a dettagliolistinoparcella collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links each price list line to bridator header through IdTestata.
    /// </summary>
    public class dettagliolistinoparcella : IEntityTypeConfiguration<Libreria.Model.dettagliolistinoparcella>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.dettagliolistinoparcella> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.testalistinoparcella)
                .WithMany(z => z.dettagliolistinoparcella)
                .HasForeignKey(z => z.IdTestata);

            // Precision 7, scale 2 gives five digits before the point, so the largest storable
            // Prezzo is 99999.99.
            modelBuilder
                .Property(x => x.Prezzo)
                .HasPrecision(7, 2);
        }
    }
}
