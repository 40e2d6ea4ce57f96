/*
 * Tells EF Core how a consuntivo row links to its company, table and stairwell, and how its Dare
 * and Avere amounts are stored.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominiconsuntivo : IEntityTypeConfiguration<Libreria.Model.condominiconsuntivo>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominiconsuntivo> modelBuilder)
      {
        // The company link uses IdCondominio as its key, and that name is given explicitly because
        // it does not follow the navigation's name.
        modelBuilder
        .HasOne(z => z.aziende) 
        .WithMany(z => z.condominiconsuntivo)
        .HasForeignKey(z => z.IdCondominio);

        modelBuilder
        .HasOne(z => z.condominitabelle) 
        .WithMany(z => z.condominiconsuntivo)
        .HasForeignKey(z => z.IdTabella);

        modelBuilder
        .HasOne(z => z.condominiscale) 
        .WithMany(z => z.condominiconsuntivo)
        .HasForeignKey(z => z.IdScala);

        // Eight digits with two decimals, so the largest storable value is 999999.99; Avere below
        // is stored the same way.
        modelBuilder
        .Property(x => x.Dare)
        .HasPrecision(8, 2);

        modelBuilder
        .Property(x => x.Avere)
        .HasPrecision(8, 2);
     }
   }
}
