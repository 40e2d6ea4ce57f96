/*
 * Mirrors the consuntivo mapping: a preventivo row links to a company, a table and a stairwell,
 * and stores Dare and Avere the same way.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominipreventivo : IEntityTypeConfiguration<Libreria.Model.condominipreventivo>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominipreventivo> modelBuilder)
      {
        // As in consuntivo, the company key is IdCondominio and is named explicitly.
        modelBuilder
        .HasOne(z => z.aziende) 
        .WithMany(z => z.condominipreventivo)
        .HasForeignKey(z => z.IdCondominio);

        modelBuilder
        .HasOne(z => z.condominitabelle) 
        .WithMany(z => z.condominipreventivo)
        .HasForeignKey(z => z.IdTabella);

        modelBuilder
        .HasOne(z => z.condominiscale) 
        .WithMany(z => z.condominipreventivo)
        .HasForeignKey(z => z.IdScala);

        // Precision 8 and scale 2 allow amounts up to 999999.99 in either column.
        modelBuilder
        .Property(x => x.Dare)
        .HasPrecision(8, 2);

        modelBuilder
        .Property(x => x.Avere)
        .HasPrecision(8, 2);
     }
   }
}
