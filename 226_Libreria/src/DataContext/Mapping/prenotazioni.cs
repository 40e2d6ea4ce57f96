/*
 * Configures the reservation entity for EF Core once this configuration is applied to the model.
 * It declares the reservation's many-to-one links to customer, channel, structure and other lookup
 * rows, its one-to-many links to the rows that hang off a reservation, and the decimal precision
 * of four amount columns. Every relationship names its foreign key property explicitly, so EF Core
 * does not infer one by convention.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Shares its name with the entity it configures, so the entity type is written as
    /// Model.prenotazioni throughout.
    /// </summary>
    public class prenotazioni : IEntityTypeConfiguration<Model.prenotazioni>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdClifor);

            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdCtrHotel);

            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdAnagrafica);


            // A second link to the same clifor table, kept apart from IdClifor by bridator own inverse
            // collection, so the customer and the intermediary can be different rows.
            modelBuilder.HasOne(z => z.clifor_IdIntermediario).WithMany(z => z.prenotazioni_IdIntermediario)
              .HasForeignKey(z => z.IdIntermediario);


            modelBuilder.HasOne(z => z.canali).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdCanale);

            // Like the intermediary link, the market is a second reference into the canali table.
            // It has its own inverse collection so EF Core keeps it apart from the IdCanale
            // relationship.
            modelBuilder.HasOne(z => z.canali_IdMercato).WithMany(z => z.prenotazioni_IdMercato)
              .HasForeignKey(z => z.IdMercato);

            modelBuilder.HasOne(z => z.tipiincassi).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdTipoIncasso);

            // The annotazioni row is reached through the IdPreparazioneCamera property, not
            // through a property named after annotazioni.
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPreparazioneCamera);

            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdStrutturaRicettiva);

            modelBuilder.HasOne(z => z.housekeepingtipicambio).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdTipoCambio);

            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.prenotazioni)
              .HasForeignKey(z => z.IdComponentePagante);

            modelBuilder.HasOne(z => z.cancellationpolicy).WithMany(z => z.prenotazioni)
               .HasForeignKey(z => z.IdCancellationPolicy);

            // From here on the reservation is the principal side. The children's foreign key names
            // differ (IdPrenotazione, IdPrenotazioni, IdPrentotazione), so each one must match the
            // property declared on that child type.
            modelBuilder.HasMany(z => z.prenotazionidettaglio).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder.HasMany(z => z.cassa).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazioni);

            modelBuilder.HasMany(z => z.storicoprenotazioni).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrentotazione);

            modelBuilder.HasMany(z => z.cassaacconti).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder.HasMany(z => z.interfacciamenti).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder.HasMany(z => z.prenotazioniutenti).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder.HasMany(z => z.prenotazionipenali).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazioni);

            modelBuilder.HasMany(z => z.prenotazionipagamentionline).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione);

            // The prenotazioniattivita mapping declares this same relationship from the activity
            // side. Both must name IdPrenotazione so that EF Core treats them as one relationship.
            modelBuilder.HasMany(z => z.prenotazioniattivita).WithOne(z => z.prenotazioni)
              .HasForeignKey(z => z.IdPrenotazione); 

            // Precision 4 with scale 2 means four digits in all, two of them after the decimal
            // point, so Commissione goes up to 99.99.
            modelBuilder.Property(x => x.Commissione).HasPrecision(4, 2);
            // Seven digits with two decimals allow values up to 99999.99, here and in
            // AccontoTrattenutoAgenzia.
            modelBuilder.Property(x => x.ScontoForfetario).HasPrecision(7, 2);
            modelBuilder.Property(x => x.AccontoTrattenutoAgenzia).HasPrecision(7, 2);
            // Five digits with two decimals cap ImportoBonusVacanza at 999.99.
            modelBuilder.Property(x => x.ImportoBonusVacanza).HasPrecision(5, 2);
        }
    }
}
