/*
 * Maps the join rows between a booking guest and a prenotazionirisorse entry. Each row holds two
 * foreign keys, IdPrenotazioniComponenti and IdPrenotazioniRisorse, so a guest can be tied to many
 * resources, and a resource to many guests, through these rows.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionicomponentirisorse : IEntityTypeConfiguration<Model.prenotazionicomponentirisorse>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionicomponentirisorse> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.prenotazionicomponenti)
                .WithMany(z => z.prenotazionicomponentirisorse)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder
                .HasOne(z => z.prenotazionirisorse)
                .WithMany(z => z.prenotazionicomponentirisorse)
                .HasForeignKey(z => z.IdPrenotazioniRisorse);
        }
    }
}
