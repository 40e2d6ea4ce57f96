/*
 * Maps distintaeffetti to a conticorrenti row through BancaPresentazione and to three primanota
 * rows, each with its own foreign key and inverse collection, and owns the effetti rows whose
 * IdDistinta points to it.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class distintaeffetti : IEntityTypeConfiguration<Model.distintaeffetti>
	{
		public void Configure(EntityTypeBuilder<Model.distintaeffetti> modelBuilder)
		{
			modelBuilder.HasOne<Model.conticorrenti>(z => z.conticorrenti).WithMany(x => x.distintaeffetti).HasForeignKey(x => x.BancaPresentazione);
			modelBuilder.HasOne<Model.primanota>(z => z.primanota_IdPrimaNotaPresentazione).WithMany(x => x.distintaeffetti_IdPrimaNotaPresentazione).HasForeignKey(x => x.IdPrimaNotaPresentazione);
			modelBuilder.HasOne<Model.primanota>(z => z.primanota_IdPrimaNotaIncasso).WithMany(x => x.distintaeffetti_IdPrimaNotaIncasso).HasForeignKey(x => x.IdPrimaNotaIncasso);
			modelBuilder.HasOne<Model.primanota>(z => z.primanota_IdPrimaNotaAccredito).WithMany(x => x.distintaeffetti_IdPrimaNotaAccredito).HasForeignKey(x => x.IdPrimaNotaAccredito);
			// The same relationship is also declared in the effetti configuration, and both must
			// keep IdDistinta as the key.
			modelBuilder.HasMany<Model.effetti>(z => z.effetti).WithOne(z => z.distintaeffetti).HasForeignKey(z => z.IdDistinta);
		}
	}
}
