/*
 * Ties each uniemenscollaboratori row to one aziende row through IdAzienda, and fixes the decimal
 * shape of Imponibile.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class uniemenscollaboratori : IEntityTypeConfiguration<Libreria.Model.uniemenscollaboratori>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenscollaboratori> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende)
            .WithMany(z => z.uniemenscollaboratori)
            .HasForeignKey(z => z.IdAzienda);
            // Precision 8 and scale 2 allow at most 999,999.99.
            modelBuilder.Property(x => x.Imponibile).HasPrecision(8, 2);
            
        }
    }
}
