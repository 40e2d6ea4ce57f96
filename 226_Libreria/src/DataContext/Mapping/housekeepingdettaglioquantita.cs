/*
 * Links each quantity row to its detail line and to a housekeepingtabelle entry through two
 * many-to-one relationships. The detail-line link is also declared from the parent side, and both
 * declarations must keep the same navigations and foreign key.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class housekeepingdettaglioquantita : IEntityTypeConfiguration<Libreria.Model.housekeepingdettaglioquantita>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingdettaglioquantita> modelBuilder)
		{
			modelBuilder.HasOne(z => z.housekeepingdettaglio).WithMany(z => z.housekeepingdettaglioquantita).HasForeignKey(z => z.IdHousekeepingdettaglio);
			modelBuilder.HasOne(z => z.housekeepingtabelle).WithMany(z => z.housekeepingdettaglioquantita).HasForeignKey(z => z.IdHousekeepingtabelle);
		}
    }
}
