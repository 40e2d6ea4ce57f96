/*
 * Maps cedolinicommittenti rows: each belongs to one aziende record through IdAziende and owns a
 * tributicommittenti collection keyed by IdCedoliniCommittenti. The mapping also sets precision
 * for its amount and hour columns.
 */
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;




namespace Libreria.DataContext.Mapping
{
   public class cedolinicommittenti :  IEntityTypeConfiguration<Libreria.Model.cedolinicommittenti>
    {

        // Mapping Class
					public void Configure(EntityTypeBuilder<Libreria.Model.cedolinicommittenti> modelBuilder)
					{					
						modelBuilder.HasOne(x => x.aziende)
									.WithMany(p => p.cedolinicommittenti)
									.HasForeignKey(p => p.IdAziende);
						modelBuilder.HasMany(x => x.tributicommittenti)
									.WithOne(p => p.cedolinicommittenti)
									.HasForeignKey(p => p.IdCedoliniCommittenti);
											// (8, 2) holds amounts up to 999999.99; the hour
											// columns use (5, 2), which allows up to 999.99.
											modelBuilder.Property(x => x.ImponibileFiscale).HasPrecision(8, 2);
						modelBuilder.Property(x => x.OreRetribuite).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RetribuzioniCollegate).HasPrecision(8, 2);
						modelBuilder.Property(x => x.OreCollegate).HasPrecision(5, 2);
									
							
						


													
						
					}





    }



}
