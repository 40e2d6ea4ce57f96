/*
 * Adds no explicit settings, leaving documentiallegati to EF Core conventions and to whatever its
 * model class declares.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class documentiallegati : IEntityTypeConfiguration<Model.documentiallegati>
	{
		public void Configure(EntityTypeBuilder<Model.documentiallegati> modelBuilder)
		{

		}
	}
}
