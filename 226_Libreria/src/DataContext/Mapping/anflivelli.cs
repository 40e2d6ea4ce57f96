/*
 * Sets the decimal precision of the amount columns of anflivelli, namely Reddito and the seven
 * columns Valore1 to Valore7. No relationships are configured here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anflivelli : IEntityTypeConfiguration<Libreria.Model.anflivelli>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anflivelli> modelBuilder)
        {
            // Precision 8, scale 2 lets Reddito hold up to 999999.99.
            modelBuilder
                .Property(x => x.Reddito)
                .HasPrecision(8, 2);
            // Each Valore column uses precision 6, scale 2, so its largest value is 9999.99. A new
            // ValoreN property would need its own entry to get this size rather than the
            // provider's default decimal mapping.
            modelBuilder
                .Property(x => x.Valore1)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore2)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore3)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore4)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore5)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore6)
                .HasPrecision(6, 2);
            modelBuilder
                .Property(x => x.Valore7)
                .HasPrecision(6, 2);

        }
    }
}
