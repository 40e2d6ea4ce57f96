/*
 * EF Core mapping that ties each clientictrpaghe row to one clientiinterno through its
 * IdClientiInterno property.
 */
using Microsoft.EntityFrameworkCore;
using System.Reflection.Emit;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class clientictrpaghe : IEntityTypeConfiguration<Libreria.Model.clientictrpaghe>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.clientictrpaghe> modelBuilder)
		{
			// This is the same relationship declared on clientiinterno, so both sides must name
			// the same navigations and key.
			modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.clientictrpaghe).HasForeignKey(z => z.IdClientiInterno);
		}
	}
}
