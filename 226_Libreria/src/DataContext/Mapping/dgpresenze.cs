/*
 * Maps dgpresenze to a gpparametriterminale row through Terminale and to a rapportilavoro row, and
 * owns the gprapportilavoro rows that point back to it.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class dgpresenze : IEntityTypeConfiguration<Model.dgpresenze>
	{
		public void Configure(EntityTypeBuilder<Model.dgpresenze> modelBuilder)
		{
			modelBuilder.HasOne<Model.gpparametriterminale>(z => z.gpparametriterminale).WithMany(x => x.dgpresenze).HasForeignKey(x => x.Terminale);
			modelBuilder.HasOne<Model.rapportilavoro>(z => z.rapportilavoro).WithMany(x => x.dgpresenze).HasForeignKey(x => x.IdRapportiLavoro);
			// This link is declared from the principal side, so the key IdDGPresenze lives on
			// gprapportilavoro, not here.
			modelBuilder.HasMany<Model.gprapportilavoro>(z => z.gprapportilavoro).WithOne(z => z.dgpresenze).HasForeignKey(z => z.IdDGPresenze);
		}
	}
}
