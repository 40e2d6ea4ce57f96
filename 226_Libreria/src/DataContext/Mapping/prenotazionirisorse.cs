/*
 * Maps a booking's resource line to the database. It has four many-to-one links to parent rows,
 * four one-to-many links to child rows, and decimal precision for its quantity and prices. Each
 * foreign key named here is a property on the entity that holds it.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Entity configuration for a booking's resource line, linking it to bridator booking detail,
    /// resource, room preparation note and charge point.
    /// </summary>
    public class prenotazionirisorse : IEntityTypeConfiguration<Libreria.Model.prenotazionirisorse>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.prenotazionirisorse> modelBuilder)
        {
            // Each HasOne call sets the named property as a key to one parent row, and that parent
            // can hold many resource lines.
            modelBuilder.HasOne(z => z.prenotazionidettaglio).WithMany(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPrenotazioniDettaglio);
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.prenotazionirisorse).HasForeignKey(z => z.IdRisorsa);
            // The room-preparation note is reached through IdPreparazioneCamera, a key name that
            // does not match the annotazioni entity it targets.
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPreparazioneCamera);
            modelBuilder.HasOne(z => z.puntiaddebito).WithMany(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPuntiAddebito);

            // The child keys sit on the child entities. The rapportopiani key is spelled
            // IdPrenotazioneRisorse, in the singular, unlike the other three.
            modelBuilder.HasMany(z => z.prenotazionicomponentirisorse).WithOne(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPrenotazioniRisorse);
            modelBuilder.HasMany(z => z.rapportopiani).WithOne(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPrenotazioneRisorse);
            modelBuilder.HasMany(z => z.housekeeping).WithOne(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPrenotazioniRisorse);
            modelBuilder.HasMany(z => z.prenotazioniattivita).WithOne(z => z.prenotazionirisorse).HasForeignKey(z => z.IdPrenotazioniRisorse);

            // Precision 6 with scale 2 allows up to 9999.99, while both prices at 5, 2 stop at
            // 999.99.
            modelBuilder.Property(x => x.QuantitaRisorsa).HasPrecision(6, 2);
            modelBuilder.Property(x => x.PrezzoAdulti).HasPrecision(5, 2);
            modelBuilder.Property(x => x.PrezzoBambini).HasPrecision(5, 2);
        }
    }
}
