/*
 * Assigns staff to sectors. Each row links one housekeepingtabelle entry through IdSettore and one
 * tecnici row through IdTecnico, so the table joins sectors with staff members.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class housekeepingsettoricameriere : IEntityTypeConfiguration<Libreria.Model.housekeepingsettoricameriere>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingsettoricameriere> modelBuilder)
		{
			modelBuilder.HasOne(z => z.housekeepingtabelle).WithMany(z => z.housekeepingsettoricameriere).HasForeignKey(z => z.IdSettore);
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.housekeepingsettoricameriere).HasForeignKey(z => z.IdTecnico);
		}
    }
}
