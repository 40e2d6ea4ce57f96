/*
 * Maps a booking detail, the middle level between a booking and everything booked under it. The
 * detail points up to its booking, to a ctrhoteltipologie entry and twice to the parameter table.
 * It also owns eight child collections that point back to it through its key. Several of these
 * pairs are also configured from the child side in the child's own mapping class, so the key named
 * here must match there.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionidettaglio : IEntityTypeConfiguration<Model.prenotazionidettaglio>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionidettaglio> modelBuilder)
        {
            // Each detail belongs to one booking through IdPrenotazione, and the booking's
            // prenotazionidettaglio collection is the inverse of this link.
            modelBuilder
                .HasOne(z => z.prenotazioni)
                .WithMany(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder
                .HasOne(z => z.ctrhoteltipologie)
                .WithMany(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdCtrHotelTipologie);

            // Arrival and departure flights both point at the parameter table, so each needs bridator
            // own navigation pair; sharing one would leave EF unable to tell the two keys apart.
            modelBuilder
                .HasOne(z => z.tabellaparametri_IdVoloArrivo)
                .WithMany(z => z.prenotazionidettaglio_IdVoloArrivo)
                .HasForeignKey(z => z.IdVoloArrivo);

            // This is the departure twin of the arrival link above, kept as a separate navigation
            // pair for the reason given there.
            modelBuilder
                .HasOne(z => z.tabellaparametri_IdVoloPartenza)
                .WithMany(z => z.prenotazionidettaglio_IdVoloPartenza)
                .HasForeignKey(z => z.IdVoloPartenza);


            modelBuilder
                .HasMany(z => z.prenotazionitipologie)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);


            modelBuilder
                .HasMany(z => z.prenotazionirisorse)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            // This matches the HasOne declared in the prenotazionicomponenti mapping.
            modelBuilder
                .HasMany(z => z.prenotazionicomponenti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            modelBuilder
                .HasMany(z => z.prenotazioniaddebiti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            // The key is spelled IdPrenotazioneDettaglio, with a singular first word, unlike the
            // IdPrenotazioniDettaglio used by most siblings; it must match the prenotazioniconti
            // mapping.
            modelBuilder
                .HasMany(z => z.prenotazioniconti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioneDettaglio);

            modelBuilder
                .HasMany(z => z.prenotazionisconti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            modelBuilder
                .HasMany(z => z.prenotazionipasti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            // The cassaacconti rows also point to a guest through IdPrenotazioniComponenti, so a
            // deposit can be reached from both the detail and the guest.
            modelBuilder
                .HasMany(z => z.cassaacconti)
                .WithOne(z => z.prenotazionidettaglio)
                .HasForeignKey(z => z.IdPrenotazioneDettaglio);
        }
    }
}
