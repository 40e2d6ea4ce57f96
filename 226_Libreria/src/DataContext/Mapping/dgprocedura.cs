/*
 * Declares Id as the primary key of dgprocedura and sets up no relationships.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class dgprocedura : IEntityTypeConfiguration<Model.dgprocedura>
	{
		public void Configure(EntityTypeBuilder<Model.dgprocedura> modelBuilder)
		{
			modelBuilder.HasKey(z => z.Id);
		}
	}
}
