/*
 * Ties each telefono row to its addebiti record through IdAddebito and fixes the precision of its
 * amount.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class telefono : IEntityTypeConfiguration<Libreria.Model.telefono>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.telefono> modelBuilder)
		{
			modelBuilder.HasOne(z => z.addebiti)
				.WithMany(z => z.telefono)
				.HasForeignKey(z => z.IdAddebito);



			// Precision 6 with scale 2 leaves four digits before the point, so 9999.99 is the
			// largest Importo that fits.
			modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
		}
	}
}
