/*
 * Maps uniemensinfoagg for Entity Framework Core, linking each row to one uniemensdipendenti row
 * through IdUniemensDipendenti and fixing the decimal size of Importo.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemensinfoagg : IEntityTypeConfiguration<Libreria.Model.uniemensinfoagg>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensinfoagg> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
                  .WithMany(z => z.uniemensinfoagg)
                  .HasForeignKey(z => z.IdUniemensDipendenti);

            // Six digits with two decimals cap Importo at 9999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
        }
    }
}
