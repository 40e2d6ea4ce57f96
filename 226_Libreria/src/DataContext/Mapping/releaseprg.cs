/*
 * Configure is empty, so the releaseprg entity is mapped purely by Entity Framework Core
 * conventions.
 */
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class releaseprg :IEntityTypeConfiguration<Libreria.Model.releaseprg>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.releaseprg> modelBuilder)
		{
			
		}
	}
}
