/*
 * Maps rows that join an account (prenotazioniconti) to a reparti entry, with one foreign key for
 * each. The prenotazioniconti mapping repeats the first relation from its own end, so both must
 * name IdPrenotazioniConti.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionicontireparti : IEntityTypeConfiguration<Model.prenotazionicontireparti>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionicontireparti> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.prenotazioniconti)
                .WithMany(z => z.prenotazionicontireparti)
                .HasForeignKey(z => z.IdPrenotazioniConti);

            modelBuilder
                .HasOne(z => z.reparti)
                .WithMany(z => z.prenotazionicontireparti)
                .HasForeignKey(z => z.IdReparto);
        }
    }
}
