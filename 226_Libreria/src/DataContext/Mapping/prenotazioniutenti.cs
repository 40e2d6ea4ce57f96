/*
 * Maps a join row between app users and bookings. Each row holds one IdUtenteApp and one
 * IdPrenotazione, which yields a many-to-many link built from two one-to-many relations.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class prenotazioniutenti : IEntityTypeConfiguration<Libreria.Model.prenotazioniutenti>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.prenotazioniutenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.utentiapp).WithMany(z => z.prenotazioniutenti).HasForeignKey(z => z.IdUtenteApp);
            modelBuilder.HasOne(z => z.prenotazioni).WithMany(z => z.prenotazioniutenti).HasForeignKey(z => z.IdPrenotazione);
        }
    }
}
