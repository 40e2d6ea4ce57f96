/*
 * EF Core mapping that ties each clientimoduli row to its clientiinterno through IdClientiInterno,
 * matching the collection configured on clientiinterno.
 */
using Microsoft.EntityFrameworkCore;
using System.Reflection.Emit;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class clientimoduli : IEntityTypeConfiguration<Libreria.Model.clientimoduli>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.clientimoduli> modelBuilder)
		{
			modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.clientimoduli).HasForeignKey(z => z.IdClientiInterno);
		}
	}
}
