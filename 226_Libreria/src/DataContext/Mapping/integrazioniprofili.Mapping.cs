/*
 * Maps integrazioniprofili rows to one integrazioni parent through IdIntegrazioni and fixes five
 * per-period percentage columns at decimal(5,2).
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class integrazioniprofili : IEntityTypeConfiguration<Libreria.Model.integrazioniprofili>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.integrazioniprofili> modelBuilder)
        {
            // This repeats, from the child end, the relationship that the integrazioni mapping
            // declares with HasMany, so a change to either must be mirrored.
            modelBuilder.HasOne(z => z.integrazioni)
                .WithMany(z => z.integrazioniprofili)
                .HasForeignKey(z => z.IdIntegrazioni);

            // Precision 5 with scale 2 holds values up to 999.99; for example, 12.50 is stored
            // exactly.
            modelBuilder.Property(x => x.PercentualePeriodo1)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualePeriodo2)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualePeriodo3)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualePeriodo4)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.PercentualePeriodo5)
                .HasPrecision(5, 2);

        }
    }
}
