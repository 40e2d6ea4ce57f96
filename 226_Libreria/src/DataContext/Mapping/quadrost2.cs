using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella quadrost2
    /// </summary>    
    public class quadrost2 : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.quadrost2>
    {

        /// <summary>
        /// Configures quadrost2 with the same two foreign keys as quadrost. The inverse collections
        /// are aziende.quadrost2 and soggettiestinti.quadrost2, so each section has bridator own
        /// navigation on the parent. All amounts are decimal(9, 2), with a maximum of 9,999,999.99.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.quadrost2> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdAzienda

               modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadrost2).HasForeignKey(z => z.IdAzienda); 

               // aggiungo le relazioni per la chiave esterna IdEstinto

               modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.quadrost2).HasForeignKey(z => z.IdEstinto); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.TrattenuteEffettutate).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportiScomputo).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.VersamentiEccesso).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.CreditiScomputo).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportoVersato).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.Interessi).HasPrecision(9, 2); 

                // Changing any precision here changes the column type and needs a new migration.
                modelBuilder.Property(x => x.ImportoSospensioneCovid).HasPrecision(9, 2); 

        }
    }

}
