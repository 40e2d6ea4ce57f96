/*
 * EF Core mapping for the model cliente entity: only the primary key, Id, is set here; everything
 * else follows convention.
 */
using Microsoft.EntityFrameworkCore;
using System.Reflection.Emit;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class cliente : IEntityTypeConfiguration<Libreria.Model.cliente>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.cliente> modelBuilder)
		{
			modelBuilder.HasKey(z => z.Id);
		}
	}
}
