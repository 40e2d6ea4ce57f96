/*
 * Gives interfacciamenti three parent links: two to risorse, through IdRisorsa and IdAltraRisorsa,
 * and one to prenotazioni through IdPrenotazione.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class interfacciamenti : IEntityTypeConfiguration<Libreria.Model.interfacciamenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.interfacciamenti> modelBuilder)
        {

            // The primary resource link pairs the risorse navigation with the interfacciamenti
            // collection, kept apart from the second-resource pair below.
            modelBuilder.HasOne(z => z.risorse)
                .WithMany(z => z.interfacciamenti)
                .HasForeignKey(z => z.IdRisorsa);

            // The second resource uses bridator own navigation pair so EF Core does not merge it with
            // IdRisorsa.
            modelBuilder.HasOne(z => z.risorse_IdAltraRisorsa)
                .WithMany(z => z.interfacciamenti_IdAltraRisorsa)
                .HasForeignKey(z => z.IdAltraRisorsa);

            // Each interfacciamenti row refers to at most one prenotazioni row.
            modelBuilder.HasOne(z => z.prenotazioni)
                .WithMany(z => z.interfacciamenti)
                .HasForeignKey(z => z.IdPrenotazione);

        }
    }
}
