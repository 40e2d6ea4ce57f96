/*
 * Configures cedolinivaloripaga rows as children of one cedolini payslip through IdCedolini.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cedolinivaloripaga : IEntityTypeConfiguration<Libreria.Model.cedolinivaloripaga>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cedolinivaloripaga> modelBuilder)
        {
            modelBuilder.HasOne(z => z.cedolini)
                   .WithMany(z => z.cedolinivaloripaga)
                   .HasForeignKey(z => z.IdCedolini);

            // Precision 8 with scale 2 caps Valore at 999999.99, so for example 123456.78 fits.
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);


        }
    }
}
