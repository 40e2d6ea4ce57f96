/*
 * Maps each uniemensautorizcig row to one uniemensdipendenti row through IdUniemensdipendenti, and
 * fixes the decimal shape of NumeroOre.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class uniemensautorizcig : IEntityTypeConfiguration<Libreria.Model.uniemensautorizcig>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensautorizcig> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
            .WithMany(z => z.uniemensautorizcig)
            .HasForeignKey(z => z.IdUniemensdipendenti);
            // Precision 6 and scale 2 cap NumeroOre at 9999.99, with two decimal places.
            modelBuilder.Property(x => x.NumeroOre).HasPrecision(6, 2);
            
        }
    }
}
