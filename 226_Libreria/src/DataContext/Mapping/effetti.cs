/*
 * Maps effetti to an aziendeattivita row, a clifor row through IdCliente and its distintaeffetti
 * through IdDistinta, and owns the partitescadenze rows that refer to it through IdEffetto.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class effetti : IEntityTypeConfiguration<Model.effetti>
	{
		public void Configure(EntityTypeBuilder<Model.effetti> modelBuilder)
		{
			modelBuilder.HasOne<Model.aziendeattivita>(z => z.aziendeattivita).WithMany(x => x.effetti).HasForeignKey(x => x.IdAziendeAttivita);
			modelBuilder.HasOne<Model.clifor>(z => z.clifor).WithMany(x => x.effetti).HasForeignKey(x => x.IdCliente);
			// This link is also declared in the distintaeffetti configuration with the same key,
			// so the two must be kept in step.
			modelBuilder.HasOne<Model.distintaeffetti>(z => z.distintaeffetti).WithMany(x => x.effetti).HasForeignKey(x => x.IdDistinta);
			modelBuilder.HasMany<Model.partitescadenze>(z => z.partitescadenze).WithOne(z => z.effetti).HasForeignKey(z => z.IdEffetto);
		}
	}
}
