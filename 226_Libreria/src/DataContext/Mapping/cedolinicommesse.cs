/*
 * Maps rows that split a cedolini record across aziendeappaltocommessa records, referencing each
 * through IdCedolini and IdCommessa. IdCommessa does not follow the navigation's name, so the
 * explicit key is what binds them.
 */
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;




namespace Libreria.DataContext.Mapping
{
   public class cedolinicommesse :  IEntityTypeConfiguration<Libreria.Model.cedolinicommesse>
    {

        // Mapping Class
					public void Configure(EntityTypeBuilder<Libreria.Model.cedolinicommesse> modelBuilder)
					{					
						modelBuilder.HasOne(x => x.cedolini)
									.WithMany(p => p.cedolinicommesse)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasOne(x => x.aziendeappaltocommessa)
									.WithMany(p => p.cedolinicommesse)
									.HasForeignKey(p => p.IdCommessa);
											// (4, 1) keeps one decimal, up to 999.9 hours, so a
											// value such as 7.25 cannot be stored as is.
											modelBuilder.Property(x => x.OreOrdinarie).HasPrecision(4, 1);
						modelBuilder.Property(x => x.OreStraordinario).HasPrecision(4, 1);
									
							
						


													
						
					}





    }



}
