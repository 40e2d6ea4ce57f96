using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	/// <summary>
	/// Sets the relationships of a job detail line to bridator parent job, the staff member and bridator
	/// quantity rows.
	/// </summary>
	public class housekeepingdettaglio : IEntityTypeConfiguration<Libreria.Model.housekeepingdettaglio>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingdettaglio> modelBuilder)
		{
			// This repeats the parent job's HasMany with the same key, IdHousekeeping. Both places
			// have to change together.
			modelBuilder.HasOne(z => z.housekeeping).WithMany(z => z.housekeepingdettaglio).HasForeignKey(z => z.IdHousekeeping);
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.housekeepingdettaglio).HasForeignKey(z => z.IdTecnico);

			modelBuilder.HasMany(z => z.housekeepingdettaglioquantita).WithOne(z => z.housekeepingdettaglio).HasForeignKey(z => z.IdHousekeepingdettaglio);
		}
    }
}
