/*
 * Links uniemenscigazienda up to one uniemensazienda row and down to its uniemenstag rows, and
 * gives Importo a fixed decimal shape.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class uniemenscigazienda : IEntityTypeConfiguration<Libreria.Model.uniemenscigazienda>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenscigazienda> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensazienda)
            .WithMany(z => z.uniemenscigazienda)
            .HasForeignKey(z => z.IdUniemensAzienda);
            modelBuilder.HasMany(z => z.uniemenstag)
            .WithOne(z => z.uniemenscigazienda)
            .HasForeignKey(z => z.IdUniemensCIGAzienda);
            // Precision 8 and scale 2 cap Importo at 999,999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(8, 2);
            
        }
    }
}
