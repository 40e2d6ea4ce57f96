/*
 * Assigns resources to sectors in the same way as the staff mapping. Each row points to a
 * housekeepingtabelle entry through IdSettore and to a risorse row through IdRisorsa, joining
 * sectors with resources.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class housekeepingsettoririsorse : IEntityTypeConfiguration<Libreria.Model.housekeepingsettoririsorse>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeepingsettoririsorse> modelBuilder)
		{
			modelBuilder.HasOne(z => z.housekeepingtabelle).WithMany(z => z.housekeepingsettoririsorse).HasForeignKey(z => z.IdSettore);
			modelBuilder.HasOne(z => z.risorse).WithMany(z => z.housekeepingsettoririsorse).HasForeignKey(z => z.IdRisorsa);
		}
    }
}
