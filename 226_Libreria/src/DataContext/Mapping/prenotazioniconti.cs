/*
 * Maps an account of a booking detail. It points to the detail and to the anagrafica record being
 * billed, and owns the prenotazionicontireparti rows below it.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazioniconti : IEntityTypeConfiguration<Model.prenotazioniconti>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazioniconti> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.prenotazionidettaglio)
                .WithMany(z => z.prenotazioniconti)
                .HasForeignKey(z => z.IdPrenotazioneDettaglio);

            // The record is joined through IdAnagraficaFatturazione, not IdAnagrafica, so the
            // billed party is a separate link from the guest records under the same detail.
            modelBuilder
                .HasOne(z => z.anagrafica)
                .WithMany(z => z.prenotazioniconti)
                .HasForeignKey(z => z.IdAnagraficaFatturazione);

            modelBuilder
                .HasMany(z => z.prenotazionicontireparti)
                .WithOne(z => z.prenotazioniconti)
                .HasForeignKey(z => z.IdPrenotazioniConti);
        }
    }
}
