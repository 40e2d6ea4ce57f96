/*
 * Maps autorizzazionicig as the parent in three relationships: each row belongs to one aziendeenti
 * and holds collections of autorizzazionecigdettaglio and autorizzazionicigsr41 rows, joined
 * through their foreign keys.
 */
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class autorizzazionicig : IEntityTypeConfiguration<Libreria.Model.autorizzazionicig>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.autorizzazionicig> modelBuilder)
        {

            modelBuilder.HasOne<Model.aziendeenti>(u => u.aziendeenti)
           .WithMany(w => w.autorizzazionicig)
           .HasForeignKey(k => k.IdAziendeEnti);
            // Mirrors the HasOne call in the autorizzazionecigdettaglio mapping, so navigations
            // and key must match that side to describe one relationship.
            modelBuilder.HasMany<Libreria.Model.autorizzazionecigdettaglio>(u => u.autorizzazionecigdettaglio)
            .WithOne(a => a.autorizzazionicig)
            .HasForeignKey(k => k.IdAutorizzazioneCIG);

            // The key here is IdAutorizzazioniCig, spelled differently from the detail table's
            // IdAutorizzazioneCIG.
            modelBuilder.HasMany<Libreria.Model.autorizzazionicigsr41>(u => u.autorizzazionicigsr41)
            .WithOne(a => a.autorizzazionicig)
            .HasForeignKey(k => k.IdAutorizzazioniCig);


        }
    }
}
