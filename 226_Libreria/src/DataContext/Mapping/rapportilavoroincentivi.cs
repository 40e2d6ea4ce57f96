/*
 * Maps the incentive entity. Each row belongs to one employment record, and its threshold and
 * amount columns get fixed decimal sizes.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportilavoroincentivi : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavoroincentivi>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavoroincentivi> modelBuilder)
        {
            // One-to-many: many incentive rows share one rapportilavoro through IdRapportoLavoro.
            modelBuilder.HasOne(z => z.rapportilavoro)
                            .WithMany(z => z.rapportilavoroincentivi)
                            .HasForeignKey(z => z.IdRapportoLavoro);

            modelBuilder.Property(x => x.Soglia).HasPrecision(6, 2);
            // ContributiPieni is the only column here at (7, 2), up to 99999.99; the others stop
            // at 9999.99.
            modelBuilder.Property(x => x.ContributiPieni).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoCorrente).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CreditoUtilizzato).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoArretrati).HasPrecision(6, 2);
        }
    }
}
