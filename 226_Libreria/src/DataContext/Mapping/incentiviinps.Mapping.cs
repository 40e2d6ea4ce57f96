/*
 * Makes Codice the primary key of incentiviinps, so each code appears once, and gives its
 * thresholds and percentages fixed decimal shapes.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class incentiviinps : IEntityTypeConfiguration<Libreria.Model.incentiviinps>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.incentiviinps> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Codice);

            // Thresholds use decimal(6,2), so the largest value is 9999.99.
            modelBuilder.Property(x => x.SogliaMese)
                .HasPrecision(6, 2);

            modelBuilder.Property(x => x.SogliaGG)
                .HasPrecision(6, 2);

            // Percentages use decimal(5,2), so 100.00 fits and the largest value is 999.99.
            modelBuilder.Property(x => x.PercentualeCtrDatore)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualeCtrDatoreTD)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualeImponibilprineVane)
                .HasPrecision(5, 2);

        }
    }
}
