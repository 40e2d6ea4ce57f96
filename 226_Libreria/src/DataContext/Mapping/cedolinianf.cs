using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;




namespace Libreria.DataContext.Mapping
{
   /// <summary>
   /// Maps a slip line for family allowance rows, linking each row to bridator slip and to bridator source
   /// record.
   /// </summary>
   public class cedolinianf :  IEntityTypeConfiguration<Libreria.Model.cedolinianf>
    {

        // Mapping Class
					public void Configure(EntityTypeBuilder<Libreria.Model.cedolinianf> modelBuilder)
					{					
						modelBuilder.HasOne(x => x.rapportilavoroanf)
									.WithMany(p => p.cedolinianf)
									.HasForeignKey(p => p.IdRapportilavoroanf);
						modelBuilder.HasOne(x => x.cedolini)
									.WithMany(p => p.cedolinianf)
									.HasForeignKey(p => p.IdCedolini);
											// (6, 2) caps each amount at 9999.99; larger values
											// are rejected on save.
											modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
						modelBuilder.Property(x => x.ImportoDL79).HasPrecision(6, 2);
									
							
						


													
						
					}





    }



}
