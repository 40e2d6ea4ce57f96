/*
 * Declares, from the housekeepingtabelle side, the one-to-many links to the four tables that
 * reference it. Three of them mirror the many-to-one declarations in the quantity and sector
 * mappings, so a changed foreign key or navigation name must change in both places.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class housekeepingtabelle : IEntityTypeConfiguration<Libreria.Model.housekeepingtabelle>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingtabelle> modelBuilder)
		{
			modelBuilder.HasMany(z => z.housekeepingdettaglioquantita).WithOne(z => z.housekeepingtabelle).HasForeignKey(z => z.IdHousekeepingtabelle);

			modelBuilder.HasMany(z => z.annotazionipreparazionecamere).WithOne(z => z.housekeepingtabelle).HasForeignKey(z => z.IdHousekeppingtabelle);
			modelBuilder.HasMany(z => z.housekeepingsettoririsorse).WithOne(z => z.housekeepingtabelle).HasForeignKey(z => z.IdSettore);
			modelBuilder.HasMany(z => z.housekeepingsettoricameriere).WithOne(z => z.housekeepingtabelle).HasForeignKey(z => z.IdSettore);
		}
    }
}
