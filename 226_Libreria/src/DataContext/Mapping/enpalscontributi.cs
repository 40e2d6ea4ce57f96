/*
 * Sets only the column precision of six values, ContributoAzienda and ContributoDipendente
 * numbered 1 to 3, with no relationships.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class enpalscontributi : IEntityTypeConfiguration<Model.enpalscontributi>
	{
		public void Configure(EntityTypeBuilder<Model.enpalscontributi> modelBuilder)
		{
			// Precision 4 with scale 2 leaves two digits before the point, so values up to 99.99
			// fit, such as 23.81.
			modelBuilder.Property(x => x.ContributoAzienda1).HasPrecision(4,2);
			modelBuilder.Property(x => x.ContributoDipendente1).HasPrecision(4, 2);
			modelBuilder.Property(x => x.ContributoAzienda2).HasPrecision(4, 2);
			modelBuilder.Property(x => x.ContributoDipendente2).HasPrecision(4, 2);
			modelBuilder.Property(x => x.ContributoAzienda3).HasPrecision(4, 2);
			modelBuilder.Property(x => x.ContributoDipendente3).HasPrecision(4, 2);
		}
	}
}
