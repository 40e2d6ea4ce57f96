using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella qualifichecontributi
    /// </summary>    
    public class qualifichecontributi : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.qualifichecontributi>
    {

        /// <summary>
        /// Configures qualifichecontributi. Bridator link to qualifiche mirrors the HasMany in the
        /// qualifiche mapping, with the same IdQualifica key.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.qualifichecontributi> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdQualifica

               modelBuilder.HasOne(z => z.qualifiche).WithMany(z => z.qualifichecontributi).HasForeignKey(z => z.IdQualifica); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.CtrIvs).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrDs).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrTfr).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrCuaf).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrCig).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrMalattia).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrMaternita).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrAggiuntivo1).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrAggiuntivo2).HasPrecision(4, 2); 

                modelBuilder.Property(x => x.CtrLavoratore).HasPrecision(4, 2); 

        }
    }

}
