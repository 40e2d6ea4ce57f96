/*
 * Uses EF Core to set up the fund entity as the parent in five one-to-many links. Each child
 * points back through its own navigation and key. The file also sets the stored precision of seven
 * decimal columns. EF Core calls Configure while it builds the model.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the fund table as the principal end of five one-to-many links and fixes the decimal
    /// precision of bridator rates.
    /// </summary>
    public class casseedili : IEntityTypeConfiguration<Libreria.Model.casseedili>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.casseedili> modelBuilder)
        {
            // The key property name differs between children. It is IdCasseEdili here and for
            // aziendeenti, but IdCassaEdile for the last three, so each HasForeignKey must match
            // that child's own property.
            modelBuilder.HasMany(z => z.casseedilicontributi)
                        .WithOne(z => z.casseedili)
                        .HasForeignKey(z => z.IdCasseEdili);

            modelBuilder.HasMany(z => z.aziendeenti)
                        .WithOne(z => z.casseedili)
                        .HasForeignKey(z => z.IdCasseEdili);

            modelBuilder.HasMany(z => z.casseediliconticorrenti)
                        .WithOne(z => z.casseedili)
                        .HasForeignKey(z => z.IdCassaEdile);

            modelBuilder.HasMany(z => z.casseediliminimi)
                        .WithOne(z => z.casseedili)
                        .HasForeignKey(z => z.IdCassaEdile);

            modelBuilder.HasMany(z => z.studioedilizia)
                        .WithOne(z => z.casseedili)
                        .HasForeignKey(z => z.IdCassaEdile);

            // Precision 6 with scale 2 leaves four integer digits, so the largest value these six
            // columns can store is 9999.99.
            modelBuilder.Property(x => x.MaggiorazioneEdile).HasPrecision(6, 2);
            modelBuilder.Property(x => x.AccantonamentoEdile).HasPrecision(6, 2);
            modelBuilder.Property(x => x.MaggiorazioneEdile490).HasPrecision(6, 2);
            modelBuilder.Property(x => x.AccantonamentoEdile490).HasPrecision(6, 2);
            modelBuilder.Property(x => x.MaggiorazioneEdile91).HasPrecision(6, 2);
            modelBuilder.Property(x => x.AccantonamentoEdile91).HasPrecision(6, 2);
            // Precision 4 with scale 3 leaves one integer digit, so this coefficient can go up to
            // 9.999.
            modelBuilder.Property(x => x.CoefficienteCarenza).HasPrecision(4, 3);
        }
    }
}
