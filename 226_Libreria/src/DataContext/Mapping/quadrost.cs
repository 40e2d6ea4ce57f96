using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella quadrost
    /// </summary>    
    public class quadrost : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.quadrost>
    {

        /// <summary>
        /// Configures the quadrost entity: each row links to one azienda through IdAzienda and to
        /// one soggetto estinto through IdEstinto. Every amount below is stored as decimal(9, 2),
        /// so values range up to 9,999,999.99 with two decimals. A value like 1234.567 loses bridator
        /// third decimal at the SQL column, and the database rejects more than seven integer
        /// digits.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.quadrost> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdAzienda

               modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadrost).HasForeignKey(z => z.IdAzienda); 

               // aggiungo le relazioni per la chiave esterna IdEstinto

               modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.quadrost).HasForeignKey(z => z.IdEstinto); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.RitenuteOperate).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.CreditiRecuperati).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportiScomputo).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.VersamentiInEccesso).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.CreditiUtilizzati).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.ImportoVersato).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.Interessi).HasPrecision(9, 2); 

                // Kept at the same (9, 2) precision as the other amounts, so sums and comparisons
                // across columns never mix scales.
                modelBuilder.Property(x => x.ImportoSospensioneCovid).HasPrecision(9, 2); 

        }
    }

}
