/*
 * Maps link rows between cedolini and bancaore: each row references one of each through IdCedolini
 * and IdBancaOre and carries two decimal quotas. The cedolini side of the first relation is also
 * declared in cedolini's configuration, and both must agree.
 */
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;




namespace Libreria.DataContext.Mapping
{
   public class cedolinibancaore :  IEntityTypeConfiguration<Libreria.Model.cedolinibancaore>
    {

        // Mapping Class
					public void Configure(EntityTypeBuilder<Libreria.Model.cedolinibancaore> modelBuilder)
					{					
						modelBuilder.HasOne(x => x.cedolini)
									.WithMany(p => p.cedolinibancaore)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasOne(x => x.bancaore)
									.WithMany(p => p.cedolinibancaore)
									.HasForeignKey(p => p.IdBancaOre);
											// (6, 2) holds quotas up to 9999.99 with two decimals.
											modelBuilder.Property(x => x.QuotaMaturata).HasPrecision(6, 2);
						modelBuilder.Property(x => x.QuotaGoduta).HasPrecision(6, 2);
									
							
						


													
						
					}





    }



}
