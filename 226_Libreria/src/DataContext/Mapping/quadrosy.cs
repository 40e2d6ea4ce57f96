/*
 * Maps the quadrosy entity for EF Core, tying each row to one azienda through IdAzienda and to one
 * soggettiestinti row through IdEstinto, with aziende.quadrosy and soggettiestinti.quadrosy as the
 * inverse collections. The rest of Configure sets every listed SY amount to decimal(9, 2). Each
 * call stands alone, so their order has no effect on the model.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Libreria.DataContext.Mapping
{
    // <summary>
    /// mapping della tabella quadrosy
    /// </summary>    
    public class quadrosy : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.quadrosy>
    {

        /// <summary>
        /// The lambdas here name aziende.quadrosy and soggettiestinti.quadrosy directly, so
        /// renaming either collection on the parent entities means changing these calls too.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.quadrosy> modelBuilder)
        {
             // aggiungo le relazioni per la chiave esterna IdAzienda

               modelBuilder.HasOne(z => z.aziende).WithMany(z => z.quadrosy).HasForeignKey(z => z.IdAzienda); 

               // aggiungo le relazioni per la chiave esterna IdEstinto

               modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.quadrosy).HasForeignKey(z => z.IdEstinto); 

               // aggiungo le precisioni ai campi del tipo decimal 

                modelBuilder.Property(x => x.SY002003).HasPrecision(9, 2); 

                // Each amount must fit decimal(9, 2): 1234567.891 keeps only two decimals, while
                // 12345678.00 has eight integer digits and makes the database reject the save.
                modelBuilder.Property(x => x.SY002004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY003003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY003004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY004003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY004004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY005003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY005004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY006003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY006004).HasPrecision(9, 2); 

                // From SY007002 the suffixes switch to the even values 002 through 010, in place
                // of the 003 and 004 used above.
                modelBuilder.Property(x => x.SY007002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY007004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY007006).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY007008).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY007010).HasPrecision(9, 2); 

                // From SY008002 the calls are grouped by the last three digits across SY008 to
                // SY011, not by the first, so a missing name shows up as a suffix group with fewer
                // than four entries.
                modelBuilder.Property(x => x.SY008002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY009002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY010002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY011002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY008004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY009004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY010004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY011004).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY008006).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY009006).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY010006).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY011006).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY008008).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY009008).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY010008).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY011008).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY008010).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY009010).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY010010).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY011010).HasPrecision(9, 2); 

                // The SY012 to SY015 names take only the suffixes 002 and 003, again grouped by
                // suffix.
                modelBuilder.Property(x => x.SY012002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY013002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY014002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY015002).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY012003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY013003).HasPrecision(9, 2); 

                modelBuilder.Property(x => x.SY014003).HasPrecision(9, 2); 

                // A decimal property of quadrosy left out of this list gets the provider's default
                // decimal type instead of (9, 2), so a new amount field needs its own line here.
                modelBuilder.Property(x => x.SY015003).HasPrecision(9, 2); 

        }
    }

}
