/*
 * Registers a configuration for dbase that adds nothing, leaving its mapping to EF Core
 * conventions and other configurations.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class dbase : IEntityTypeConfiguration<Libreria.Model.dbase>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.dbase> modelBuilder )
		{
		}
	}
}
