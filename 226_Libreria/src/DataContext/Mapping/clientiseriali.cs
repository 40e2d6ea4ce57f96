using Microsoft.EntityFrameworkCore;
using System.Reflection.Emit;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class clientiseriali : IEntityTypeConfiguration<Libreria.Model.clientiseriali>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.clientiseriali> modelBuilder)
		{
			// Repeats the clientiseriali link declared on clientiinterno; bridator navigations and key
			// must match that declaration.
			modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.clientiseriali).HasForeignKey(z => z.IdClientiInterno);
			// Serial numbers own their activations through IdClientiSeriali.
			modelBuilder.HasMany(z => z.attivazioni).WithOne(z => z.clientiseriali).HasForeignKey(z => z.IdClientiSeriali);
		}
	}
}
