/*
 * Declares, with EF Core's fluent API, how a booking guest row joins the tables around it: two
 * parents it points to (the booking detail and the anagrafica record) and many child tables that
 * point back to it. Every relation names its key column explicitly. The child tables spell that
 * column in several ways (IdPrenotazioniComponenti, IdComponentePagante, IdComponente,
 * IdPrenotazioniComponente, IdPrenotazioneComponente), so anyone adding a relation must copy the
 * exact property from the child model. One decimal column also gets a fixed precision.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures one guest of a booking detail and every record that hangs off that guest, each
    /// linked through bridator own foreign key column.
    /// </summary>
    public class prenotazionicomponenti : IEntityTypeConfiguration<Model.prenotazionicomponenti>
    {
        /// <summary>
        /// Runs while the model is built, once this configuration is applied; each call below
        /// configures a separate relationship or property.
        /// </summary>
        public void Configure(EntityTypeBuilder<Model.prenotazionicomponenti> modelBuilder)
        {
            // This is the same relationship as the HasMany in the prenotazionidettaglio mapping,
            // seen from the other end, so both must keep the same navigation pair and key or EF
            // would see them as conflicting.
            modelBuilder
                .HasOne(z => z.prenotazionidettaglio)
                .WithMany(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            // Links the guest to its anagrafica record, which gathers every guest row pointing to
            // it in its prenotazionicomponenti collection.
            modelBuilder
                .HasOne(z => z.anagrafica)
                .WithMany(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdAnagrafica);

            // The booking points back to bridator paying guest through IdComponentePagante, not a
            // generic component id, so this is a second link between these two tables besides the
            // detail chain.
            modelBuilder
                .HasMany(z => z.prenotazioni)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdComponentePagante);



            // This pair is also declared from the other end in the prenotazionicomponentirisorse
            // mapping, which also ties each of those rows to a prenotazionirisorse entry.
            modelBuilder
                .HasMany(z => z.prenotazionicomponentirisorse)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);


            modelBuilder
                .HasMany(z => z.addebiti)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);


            modelBuilder
                .HasMany(z => z.schedeps)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            // Like the booking above, cassa rows use IdComponentePagante, so a cash row hangs off
            // the paying guest.
            modelBuilder
                .HasMany(z => z.cassa)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdComponentePagante);


            modelBuilder
                .HasMany(z => z.messaggihotel)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder
                .HasMany(z => z.cassaacconti)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder
                .HasMany(z => z.gestionepuntiaddebito)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder
                .HasMany(z => z.cassatassasoggiorno)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            // The key here is spelled in the singular, IdPrenotazioniComponente, unlike most of
            // its siblings.
            modelBuilder
                .HasMany(z => z.dgristo)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponente);

            // This relation, along with the carteaddebito and puntiaddebitopresenze relations
            // below, uses the shorter column IdComponente.
            modelBuilder
                .HasMany(z => z.ospitiparcheggio)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdComponente);

            modelBuilder
                .HasMany(z => z.carteaddebito)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdComponente);

            // Yet another spelling of the key, IdPrenotazioneComponente, with a singular first
            // word.
            modelBuilder
                .HasMany(z => z.richiestaserviziapp)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioneComponente);

            // This matches the pair declared from the other end in the prenotazionidocumenti
            // mapping.
            modelBuilder
                .HasMany(z => z.prenotazionidocumenti)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder
                .HasMany(z => z.puntiaddebitopresenze)
                .WithOne(z => z.prenotazionicomponenti)
                .HasForeignKey(z => z.IdComponente);

            modelBuilder
               .HasMany(z => z.prenotazioniattivita)
               .WithOne(z => z.prenotazionicomponenti)
               .HasForeignKey(z => z.IdPrenotazioniComponenti);




            // Five digits in total with two after the point, so stored values reach at most 999.99
            // in magnitude.
            modelBuilder.Property(x => x.TassaSoggiornoEffettuata)
            .HasPrecision(5, 2);
        }
    }
}
