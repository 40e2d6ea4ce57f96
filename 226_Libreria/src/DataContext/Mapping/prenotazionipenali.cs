/*
 * Maps prenotazionipenali rows, each linked to a booking and to a cassa row. Valore is stored as a
 * decimal of eight digits with two after the point, so it reaches at most 999999.99.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionipenali : IEntityTypeConfiguration<Model.prenotazionipenali>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionipenali> modelBuilder)
        {
            // The key here is IdPrenotazioni, while the other booking children shown use
            // IdPrenotazione.
            modelBuilder
            .HasOne(z => z.prenotazioni)
            .WithMany(z => z.prenotazionipenali)
            .HasForeignKey(z => z.IdPrenotazioni);

            modelBuilder
            .HasOne(z => z.cassa)
            .WithMany(z => z.prenotazionipenali)
            .HasForeignKey(z => z.IdCassa);

            modelBuilder.Property(x => x.Valore)
            .HasPrecision(8, 2);
        }
    }
}
