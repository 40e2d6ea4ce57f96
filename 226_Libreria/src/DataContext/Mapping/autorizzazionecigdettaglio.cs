/*
 * Configures how EF Core maps autorizzazionecigdettaglio rows: each row links to one
 * autorizzazionicig and one cedolinieventicalcoli through foreign keys, and its two hour columns
 * get fixed decimal precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;

namespace Libreria.DataContext.Mapping
{
    public class autorizzazionecigdettaglio : IEntityTypeConfiguration<Libreria.Model.autorizzazionecigdettaglio>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.autorizzazionecigdettaglio> modelBuilder)
        {
            // The autorizzazionicig mapping declares this same link with IdAutorizzazioneCIG, so
            // both sides must keep matching navigations and key.
            modelBuilder.HasOne<Model.autorizzazionicig>(u => u.autorizzazionicig)
            .WithMany(w => w.autorizzazionecigdettaglio)
            .HasForeignKey(k => k.IdAutorizzazioneCIG);

            modelBuilder.HasOne<Model.cedolinieventicalcoli>(u => u.cedolinieventicalcoli)
            .WithMany(w => w.autorizzazionecigdettaglio)
            .HasForeignKey(k => k.IdCedoliniEventiCalcoli);

            #region Decimali


            // Precision 5 with scale 2 allows values up to 999.99, so 37.5 hours is stored as
            // 37.50.
            modelBuilder.Property(x => x.Ore)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.OreNonAutorizzate)
                .HasPrecision(5, 2);

            #endregion
        }
    }
}
