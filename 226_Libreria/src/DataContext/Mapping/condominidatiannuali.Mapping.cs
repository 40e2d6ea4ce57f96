/*
 * Tells EF Core that each yearly record belongs to one unit through IdCondomino, and fixes how its
 * four money columns are stored.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominidatiannuali : IEntityTypeConfiguration<Libreria.Model.condominidatiannuali>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominidatiannuali> modelBuilder)
      {
        // The unit mapping configures this link from the other side as well, so a change to the
        // key belongs in both places.
        modelBuilder
        .HasOne(z => z.condomini) 
        .WithMany(z => z.condominidatiannuali)
        .HasForeignKey(z => z.IdCondomino);

        // Seven digits with two decimals allow up to 99999.99, here and in the three columns
        // below.
        modelBuilder
        .Property(x => x.Spese)
        .HasPrecision(7, 2);

        modelBuilder
        .Property(x => x.BolletteEmesse)
        .HasPrecision(7, 2);

        modelBuilder
        .Property(x => x.Insoluto)
        .HasPrecision(7, 2);

        modelBuilder
        .Property(x => x.BollettePagate)
        .HasPrecision(7, 2);
     }
   }
}
