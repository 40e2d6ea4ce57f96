using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.DataAnnotations;
using System.Reflection.Emit;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links each app service request to the booking component that raised it.
    /// </summary>
    public class richiestaserviziapp : IEntityTypeConfiguration<Libreria.Model.richiestaserviziapp>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.richiestaserviziapp> modelBuilder)
        {
            // IdPrenotazioneComponente is the foreign key; bridator nullability decides whether a
            // request can exist without a booking component.
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.richiestaserviziapp).HasForeignKey(z => z.IdPrenotazioneComponente);
        }
    }
}
