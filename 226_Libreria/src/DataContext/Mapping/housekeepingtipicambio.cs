/*
 * Maps the two one-to-many links from a housekeepingtipicambio row to clifor and prenotazioni
 * rows. Both children store its key in a property named IdTipoCambio, so each child points at one
 * entry at most.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class housekeepingtipicambio : IEntityTypeConfiguration<Libreria.Model.housekeepingtipicambio>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingtipicambio> modelBuilder)
		{
			modelBuilder.HasMany(z => z.clifor).WithOne(z => z.housekeepingtipicambio).HasForeignKey(z => z.IdTipoCambio);
			modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.housekeepingtipicambio).HasForeignKey(z => z.IdTipoCambio);
		}
	}
}
