/*
 * Maps utentiapp for Entity Framework Core from the parent side: one app user owns many
 * prenotazioniutenti rows, which point back through IdUtenteApp.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class utentiapp : IEntityTypeConfiguration<Libreria.Model.utentiapp>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.utentiapp> modelBuilder)
        {
            modelBuilder.HasMany(z => z.prenotazioniutenti)
                .WithOne(z => z.utentiapp)
                .HasForeignKey(z => z.IdUtenteApp);
        }
    }
}
