/*
 * Configures the EF Core mapping of cassaacconti rows. Each row references cassa, prenotazioni,
 * prenotazionicomponenti, prenotazionidettaglio and matrimonieventi rows through its own foreign
 * keys, and has cassadettaglio lines pointing back through IdCassaAcconti.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class cassaacconti : IEntityTypeConfiguration<Libreria.Model.cassaacconti>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassaacconti> modelBuilder)
        {
            // Mirrors the cassaacconti collection declared on cassa, and both ends use IdCassa, so
            // a key change here must be made there too.
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.cassaacconti).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasOne(z => z.prenotazioni).WithMany(z => z.cassaacconti).HasForeignKey(z => z.IdPrenotazione);
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.cassaacconti).HasForeignKey(z => z.IdPrenotazioniComponenti);
            modelBuilder.HasOne(z => z.prenotazionidettaglio).WithMany(z => z.cassaacconti).HasForeignKey(z => z.IdPrenotazioneDettaglio);
            modelBuilder.HasOne(z => z.matrimonieventi).WithMany(z => z.cassaacconti).HasForeignKey(z => z.IdEvento);
            modelBuilder.HasMany(z => z.cassadettaglio).WithOne(z => z.cassaacconti).HasForeignKey(z => z.IdCassaAcconti);
            // Precision (9, 2) stores up to 9999999.99, one digit more than the amounts on cassa.
            modelBuilder.Property(x => x.Importo).HasPrecision(9, 2);
        }
    }
}
