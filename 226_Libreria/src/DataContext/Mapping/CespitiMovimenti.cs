/*
 * Tells EF Core how cespitimovimenti maps to the database. Each row points through IdCespite,
 * IdClifor and IdPrimaNota at its parent rows, and three decimal columns get fixed precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cespitimovimenti : IEntityTypeConfiguration<Libreria.Model.cespitimovimenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cespitimovimenti> modelBuilder)
        {
            // The cespitianagrafica mapping declares this same link from the parent side with the
            // same key.
            modelBuilder
                .HasOne(z => z.cespitianagrafica)
                .WithMany(z => z.cespitimovimenti)
                .HasForeignKey(z => z.IdCespite);

            modelBuilder
                .HasOne(z => z.clifor)
                .WithMany(z => z.cespitimovimenti)
                .HasForeignKey(z => z.IdClifor);

            modelBuilder
                .HasOne(z => z.primanota)
                .WithMany(z => z.cespitimovimenti)
                .HasForeignKey(z => z.IdPrimaNota);

			// (10, 2) allows eight integer digits, up to 99999999.99. Aliquota at (5, 2) holds at
			// most 999.99.
			modelBuilder
				.Property(x => x.ValoreMovimento)
				.HasPrecision(10, 2);

			modelBuilder
				.Property(x => x.ValoreTerreno)
				.HasPrecision(10, 2);

			modelBuilder
				.Property(x => x.Aliquota)
				.HasPrecision(5, 2);
		}
    }
}
