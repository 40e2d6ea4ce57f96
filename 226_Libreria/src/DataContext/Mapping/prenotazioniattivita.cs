/*
 * Sets up the activity entity's three many-to-one links for EF Core, each with an explicit foreign
 * key property.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links an activity to bridator reservation, resource and guest.
    /// </summary>
    public class prenotazioniattivita : IEntityTypeConfiguration<Model.prenotazioniattivita>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazioniattivita> modelBuilder)
        {
            // The reservation mapping declares this relationship from its own side with the same
            // IdPrenotazione key, so the two declarations must stay consistent.
            modelBuilder.HasOne(z => z.prenotazioni).WithMany(z => z.prenotazioniattivita)
              .HasForeignKey(z => z.IdPrenotazione);

            modelBuilder.HasOne(z => z.prenotazionirisorse).WithMany(z => z.prenotazioniattivita)
              .HasForeignKey(z => z.IdPrenotazioniRisorse);

            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.prenotazioniattivita)
              .HasForeignKey(z => z.IdPrenotazioniComponenti);
        }
    }
}
