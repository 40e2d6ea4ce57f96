/*
 * Tells EF Core how cespitianagrafica maps to the database. The entity gets six foreign keys to
 * its parent rows (aziendeattivita, cespitivoci, aziendeappaltocommessa, aziendecantieri,
 * centricosto, primanota) and one collection of cespitimovimenti keyed by IdCespite. It also gets
 * fixed precision for two decimal columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cespitianagrafica : IEntityTypeConfiguration<Libreria.Model.cespitianagrafica>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cespitianagrafica> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.aziendeattivita)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdAttivita);

            modelBuilder
                .HasOne(z => z.cespitivoci)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdVoce);

            modelBuilder
                .HasOne(z => z.aziendeappaltocommessa)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdCommessa);

            modelBuilder
                .HasOne(z => z.aziendecantieri)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdCantiere);

            modelBuilder
                .HasOne(z => z.centricosto)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder
                .HasOne(z => z.primanota)
                .WithMany(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdPrimaNota);

            // The cespitimovimenti mapping declares this same link from the child side with the
            // same navigations and key IdCespite. Keep both declarations in step when renaming
            // either.
            modelBuilder
                .HasMany(z => z.cespitimovimenti)
                .WithOne(z => z.cespitianagrafica)
                .HasForeignKey(z => z.IdCespite);

            // (5, 2) allows up to 999.99, enough for a percentage up to 100.00; (7, 2) below
            // allows up to 99999.99.
            modelBuilder
				.Property(x => x.PercentualeIndetraibilita)
				.HasPrecision(5, 2);

			modelBuilder
				.Property(x => x.ValoreMaxDetraibile)
				.HasPrecision(7, 2);
		}
    }
}
