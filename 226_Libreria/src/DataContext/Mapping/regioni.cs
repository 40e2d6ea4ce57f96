/*
 * Configures regioni with Id as its primary key and as the principal end of two one-to-many links,
 * to irpefregionale and irpefregionaledetrazioni, both keyed by IdRegioni on the dependent rows.
 */
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class regioni :IEntityTypeConfiguration<Libreria.Model.regioni>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.regioni> modelBuilder)
		{
			modelBuilder.HasKey(z => z.Id);


			
			
			
			modelBuilder.HasMany(z=>z.irpefregionale).WithOne(z=>z.regioni).HasForeignKey(z=>z.IdRegioni);
		
		modelBuilder.HasMany(z=>z.irpefregionaledetrazioni).WithOne(z=>z.regioni).HasForeignKey(z=>z.IdRegioni);
		}
	}
}
