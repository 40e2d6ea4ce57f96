/*
 * Maps quadrosyesteri for EF Core with a single foreign key, IdAzienda to aziende, whose inverse
 * collection is aziende.quadrosyesteri; unlike quadrosy it has no IdEstinto link. Its six amounts,
 * SY016010 through SY016015, are all set to decimal(9, 2).
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella quadrosyesteri
    /// </summary>    
    public class quadrosyesteri : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.quadrosyesteri>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.quadrosyesteri> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdAzienda

               modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadrosyesteri).HasForeignKey(z => z.IdAzienda); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.SY016010).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY016011).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY016012).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY016013).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY016014).HasPrecision(9, 2); 

                // The largest value any of these six columns accepts is 9999999.99; 10000000.00
                // needs eight integer digits and fails at the database.
                modelBuilder.Property(x => x.SY016015).HasPrecision(9, 2); 

        }
    }

}
