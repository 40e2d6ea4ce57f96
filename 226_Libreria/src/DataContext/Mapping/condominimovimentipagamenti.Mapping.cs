/*
 * Links each payment row to its movement through IdMovimento and to a tipiincassi row through
 * IdTipoIncasso, and sets how its amount is stored.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominimovimentipagamenti : IEntityTypeConfiguration<Libreria.Model.condominimovimentipagamenti>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominimovimentipagamenti> modelBuilder)
      {
        modelBuilder
        .HasOne(z => z.condominimovimenti) 
        .WithMany(z => z.condominimovimentipagamenti)
        .HasForeignKey(z => z.IdMovimento);

        modelBuilder
        .HasOne(z => z.tipiincassi) 
        .WithMany(z => z.condominimovimentipagamenti)
        .HasForeignKey(z => z.IdTipoIncasso);

        // Eight digits with two decimals allow up to 999999.99, matching the movement's Importo.
        modelBuilder
        .Property(x => x.Importo)
        .HasPrecision(8, 2);
     }
   }
}
