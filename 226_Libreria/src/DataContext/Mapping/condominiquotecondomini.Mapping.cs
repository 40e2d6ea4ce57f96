/*
 * Maps the per-unit share of a quota: each row joins one unit to one quota, can be referenced by
 * movement detail rows, and stores an amount with two decimals.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominiquotecondomini : IEntityTypeConfiguration<Libreria.Model.condominiquotecondomini>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominiquotecondomini> modelBuilder)
      {
        // The unit and quota mappings also declare these two links from their side, so the keys
        // must stay in step.
        modelBuilder
        .HasOne(z => z.condomini) 
        .WithMany(z => z.condominiquotecondomini)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasOne(z => z.condominiquote) 
        .WithMany(z => z.condominiquotecondomini)
        .HasForeignKey(z => z.IdQuota);

        modelBuilder
        .HasMany(z => z.condominimovimentidettaglio)
        .WithOne(z => z.condominiquotecondomini)
        .HasForeignKey(z => z.IdQuotaCondomino);

        modelBuilder
        .Property(x => x.Importo)
        .HasPrecision(7, 2);
     }
   }
}
