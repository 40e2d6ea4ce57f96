/*
 * Links each detail row to its parent prospetticontabili through IdProspettiContabili, matching
 * the link the parent declares, and fixes the precision of its two values.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class prospetticontabilidettaglio : IEntityTypeConfiguration<Libreria.Model.prospetticontabilidettaglio>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prospetticontabilidettaglio> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.prospetticontabili>(z => z.prospetticontabili).
            WithMany(z => z.prospetticontabilidettaglio).
            HasForeignKey(z => z.IdProspettiContabili);

            modelBuilder.Property(x => x.Valore1).HasPrecision(9, 2);
            // Valore2 has one digit fewer than Valore1: up to 999,999.99 against 9,999,999.99.
            modelBuilder.Property(x => x.Valore2).HasPrecision(8, 2);


        }
    }

}
