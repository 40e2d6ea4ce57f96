/*
 * Maps utenti for Entity Framework Core, tying each user to one profili row through IdProfilo;
 * profili exposes the reverse utenti collection.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class utenti : IEntityTypeConfiguration<Libreria.Model.utenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.utenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.profili)
                .WithMany(z => z.utenti)
                .HasForeignKey(z => z.IdProfilo);
        }
    }
}
