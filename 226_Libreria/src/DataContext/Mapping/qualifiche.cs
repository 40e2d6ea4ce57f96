using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella qualifiche
    /// </summary>    
    public class qualifiche : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.qualifiche>
    {

        /// <summary>
        /// Configures qualifiche: each one belongs to a settore through IdSettore. The four HasMany
        /// calls declare the same IdQualifica relationships from this side. qualifichecontributi
        /// declares the same link from bridator own side, and the two configurations must keep matching
        /// navigations and key.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.qualifiche> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdSettore

               modelBuilder.HasOne(z => z.settori).WithMany(z => z.qualifiche).HasForeignKey(z => z.IdSettore); 

               //aggiungo le relazioni 1:N con entità legate 

              modelBuilder.HasMany(z => z.qualifichecontributi).WithOne(z => z.qualifiche).HasForeignKey(z => z.IdQualifica); 

              modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.qualifiche).HasForeignKey(z => z.IdQualifica); 

              modelBuilder.HasMany(z => z.qualificheenti).WithOne(z => z.qualifiche).HasForeignKey(z => z.IdQualifica); 

              modelBuilder.HasMany(z => z.prospetticontabili).WithOne(z => z.qualifiche).HasForeignKey(z => z.IdQualifica); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.PercentualeEsenzioneInps).HasPrecision(5, 2); 

                modelBuilder.Property(x => x.PercentualeEsenzioneInail).HasPrecision(5, 2); 

        }
    }

}
