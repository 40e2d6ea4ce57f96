/*
 * Leaves the releasedb entity to Entity Framework Core conventions, since Configure adds no
 * mapping rules.
 */
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class releasedb :IEntityTypeConfiguration<Libreria.Model.releasedb>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.releasedb> modelBuilder)
		{
			
		}
	}
}
