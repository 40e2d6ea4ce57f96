using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the unit entity: bridator stairwell, bridator owner and tenant records, and the per-unit rows
    /// that point back to it through IdCondomino.
    /// </summary>
    public class condomini : IEntityTypeConfiguration<Libreria.Model.condomini>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condomini> modelBuilder)
      {
        modelBuilder
        .HasOne(z => z.condominiscale) 
        .WithMany(z => z.condomini)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasOne(z => z.anagrafica) 
        .WithMany(z => z.condomini)
        .HasForeignKey(z => z.IdAnagraficaProprietario);

        // A second link to the same record type needs bridator own navigation pair, or EF Core cannot
        // tell the tenant link from the owner link.
        modelBuilder
        .HasOne(z => z.anagrafica_IdAnagraficaConduttore) 
        .WithMany(z => z.condomini_IdAnagraficaConduttore)
        .HasForeignKey(z => z.IdAnagraficaConduttore);

        modelBuilder
        .HasMany(z => z.condominidatiannuali)
        .WithOne(z => z.condomini)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasMany(z => z.condominimillesimi)
        .WithOne(z => z.condomini)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasMany(z => z.condominiquotecondomini)
        .WithOne(z => z.condomini)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasMany(z => z.condominimovimentidettaglio)
        .WithOne(z => z.condomini)
        .HasForeignKey(z => z.IdCondomino);

        // Precision 7,2 keeps at most five integer digits, so the largest value is 99999.99.
        modelBuilder
        .Property(x => x.QuotaLavori)
        .HasPrecision(7, 2);
     }
   }
}
