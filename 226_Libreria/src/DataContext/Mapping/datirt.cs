/*
 * Registers a configuration for datirt that adds nothing, leaving its mapping to EF Core
 * conventions and other configurations.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datirt : IEntityTypeConfiguration<Libreria.Model.datirt>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datirt> modelBuilder )
		{
		}
	}
}
