/*
 * Configures how Entity Framework Core maps the cassa entity. Nine references to single parent
 * rows use foreign keys stored on cassa. Eleven collections of child rows carry their foreign key
 * back to cassa. Eleven money and percentage columns get a fixed SQL decimal precision. Several of
 * these relationships are also declared from the child side in the other mapping classes, so both
 * declarations must name the same navigations and key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a receipt to bridator guests, customer, booking, event, debit card and e-invoice data, and
    /// owns the lines, payments, VAT, deposit and tourist-tax rows keyed by IdCassa.
    /// </summary>
    public class cassa : IEntityTypeConfiguration<Libreria.Model.cassa>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassa> modelBuilder)
        {
            // This line and the next are two references to the same anagrafica type through
            // different keys. Pairing each with its own collection on anagrafica is what lets EF
            // Core tell them apart, because by convention it cannot match two navigations between
            // the same pair of types.
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.cassa).HasForeignKey(z => z.IdAnagraficaIntestatario);
            modelBuilder.HasOne(z => z.anagrafica_IdAnagraficaReferente).WithMany(z => z.cassa_IdAnagraficaReferente).HasForeignKey(z => z.IdAnagraficaReferente);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.cassa).HasForeignKey(z => z.IdCliente);
            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.cassa).HasForeignKey(z => z.IdStrutturaRicettiva);
            modelBuilder.HasOne(z => z.prenotazioni).WithMany(z => z.cassa).HasForeignKey(z => z.IdPrenotazioni);
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.cassa).HasForeignKey(z => z.IdComponentePagante);
            modelBuilder.HasOne(z => z.matrimonieventi).WithMany(z => z.cassa).HasForeignKey(z => z.IdEvento);
            modelBuilder.HasOne(z => z.carteaddebito).WithMany(z => z.cassa).HasForeignKey(z => z.IdCarta);
            modelBuilder.HasOne(z => z.datife).WithMany(z => z.cassa).HasForeignKey(z => z.IdDatiFe);
            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.cassaincassi).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.cassaiva).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.cassadettaglio).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            // This is a second relationship to cassadettaglio, made of rows whose IdCassaDifferita
            // points at this cassa. It is kept apart from the ordinary lines keyed by IdCassa on
            // the line above, so a line can belong to one cassa and be linked to another through
            // IdCassaDifferita.
            modelBuilder.HasMany(z => z.cassadettaglio_IdCassaDifferita).WithOne(z => z.cassa_IdCassaDifferita).HasForeignKey(z => z.IdCassaDifferita);
            modelBuilder.HasMany(z => z.partite).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.partiteincassi).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.cassaacconti).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.gestionepuntiaddebito).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.cassatassasoggiorno).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasMany(z => z.prenotazionipenali).WithOne(z => z.cassa).HasForeignKey(z => z.IdCassa);
            // HasPrecision(8, 2) allows eight digits in total, two of them after the point, so
            // these amounts go up to 999999.99 and a larger value will not fit the column.
            modelBuilder.Property(x => x.ImportoDifferito).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Sconto).HasPrecision(8, 2);
            modelBuilder.Property(x => x.TotaleDocumento).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ScontoCassa).HasPrecision(8, 2);
            modelBuilder.Property(x => x.CorrispettivoNonPagato).HasPrecision(8, 2);
            modelBuilder.Property(x => x.TassaSoggiorno).HasPrecision(8, 2);
            // Precision (4, 2) caps this value at 99.99, so a percentage of 100 cannot be stored.
            // The same holds for ScontoPercentuale below.
            modelBuilder.Property(x => x.ServizioPercentuale).HasPrecision(4, 2);
            // Precision (6, 2) limits Servizio and CopertiImporto to 9999.99, and (5, 2) limits
            // ImportoBonus to 999.99.
            modelBuilder.Property(x => x.Servizio).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ScontoPercentuale).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CopertiImporto).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoBonus).HasPrecision(5, 2);
        }
    }
}
