using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella quadrosv
    /// </summary>    
    public class quadrosv : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.quadrosv>
    {

        /// <summary>
        /// Configures quadrosv with the same IdAzienda and IdEstinto relationships and the same
        /// amount fields as quadrost2. Keep the two precision lists aligned, so that values moved
        /// between these tables are never truncated. Each amount is decimal(9, 2), for example
        /// 1234567.89.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.quadrosv> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdAzienda

               modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadrosv).HasForeignKey(z => z.IdAzienda); 

               // aggiungo le relazioni per la chiave esterna IdEstinto

               modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.quadrosv).HasForeignKey(z => z.IdEstinto); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.TrattenuteEffettutate).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportiScomputo).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.VersamentiEccesso).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.CreditiScomputo).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportoVersato).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.Interessi).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportoSospensioneCovid).HasPrecision(9, 2); 

        }
    }

}
