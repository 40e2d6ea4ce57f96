using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps an accounting report to bridator company activity, employment relationship, qualification
    /// and cost centre, and to bridator detail rows.
    /// </summary>
    public class prospetticontabili : IEntityTypeConfiguration<Libreria.Model.prospetticontabili>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prospetticontabili> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.aziendeattivita>(z => z.aziendeattivita).
            WithMany(z => z.prospetticontabili).
            HasForeignKey(z => z.IdAziendeAttivita);

            modelBuilder.HasOne<Libreria.Model.rapportilavoro>(z => z.rapportilavoro).
            WithMany(z => z.prospetticontabili).
            HasForeignKey(z => z.IdRapportoLavoro);

            modelBuilder.HasOne<Libreria.Model.qualifiche>(z => z.qualifiche).
            WithMany(z => z.prospetticontabili).
            HasForeignKey(z => z.IdQualifica);

            modelBuilder.HasOne<Libreria.Model.centricosto>(z => z.centricosto).
            WithMany(z => z.prospetticontabili).
            HasForeignKey(z => z.IdCentroCosto);

            // prospetticontabilidettaglio configures the same link from bridator side, so both must
            // keep IdProspettiContabili.
            modelBuilder.HasMany<Libreria.Model.prospetticontabilidettaglio>(z => z.prospetticontabilidettaglio).
            WithOne(z => z.prospetticontabili).
            HasForeignKey(z => z.IdProspettiContabili);


        }
    }

}
