/*
 * Links elementicalcolo to contratti and elementiretributivi and fixes the column precision of
 * Valore.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class elementicalcolo : IEntityTypeConfiguration<Model.elementicalcolo>
	{
		public void Configure(EntityTypeBuilder<Model.elementicalcolo> modelBuilder)
		{
			modelBuilder.HasOne<Model.contratti>(z => z.contratti).WithMany(z => z.elementicalcolo).HasForeignKey(z => z.IdContratto);
			modelBuilder.HasOne<Model.elementiretributivi>(z => z.elementiretributivi).WithMany(z => z.elementicalcolo).HasForeignKey(z => z.IdElemento);
			// Precision 9 with scale 2 allows seven digits before the point, so 1234567.89 fits
			// and 12345678.00 does not.
			modelBuilder.Property(x => x.Valore).HasPrecision(9, 2);
		}
	}
}
