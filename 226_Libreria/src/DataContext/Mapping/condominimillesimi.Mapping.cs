/*
 * Links each millesimi row to one unit and to one table, and sets how its Millesimi value is
 * stored.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominimillesimi : IEntityTypeConfiguration<Libreria.Model.condominimillesimi>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominimillesimi> modelBuilder)
      {
        // The unit mapping declares this link from its side too, with the same IdCondomino key.
        modelBuilder
        .HasOne(z => z.condomini) 
        .WithMany(z => z.condominimillesimi)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasOne(z => z.condominitabelle) 
        .WithMany(z => z.condominimillesimi)
        .HasForeignKey(z => z.IdTabella);

        // Seven digits with three decimals allow values up to 9999.999.
        modelBuilder
        .Property(x => x.Millesimi)
        .HasPrecision(7, 3);
     }
   }
}
