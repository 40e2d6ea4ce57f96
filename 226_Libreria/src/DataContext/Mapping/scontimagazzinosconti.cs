/*
 * Links each scontimagazzinosconti row to its parent scontimagazzino row. It also fixes decimal
 * precision for one quantity column and three Sconto columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class scontimagazzinosconti : IEntityTypeConfiguration<Libreria.Model.scontimagazzinosconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.scontimagazzinosconti> modelBuilder)
        {
            // Mirrors the HasMany on scontimagazzino. Both sides describe a single relationship
            // keyed by IdScontiMagazzino.
            modelBuilder.HasOne(z => z.scontimagazzino)
                    .WithMany(z => z.scontimagazzinosconti)
                    .HasForeignKey(z => z.IdScontiMagazzino);

            // Precision 12 with scale 5 leaves seven integer digits and five decimals, so the
            // largest value is 9999999.99999.
            modelBuilder.Property(x => x.QuantitaScaglione)
                .HasPrecision(12, 5);

            // Precision 5 with scale 2 caps the value at 999.99. Sconto02 and Sconto03 use the
            // same setting.
            modelBuilder.Property(x => x.Sconto01)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.Sconto02)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.Sconto03)
                .HasPrecision(5, 2);
        }
    }
}
