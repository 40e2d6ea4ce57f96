/*
 * Configures a quota, which belongs to one company through IdAzienda and is the parent of tables
 * and of per-unit quota rows.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominiquote : IEntityTypeConfiguration<Libreria.Model.condominiquote>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominiquote> modelBuilder)
      {
        modelBuilder
        .HasOne(z => z.aziende) 
        .WithMany(z => z.condominiquote)
        .HasForeignKey(z => z.IdAzienda);

        // Tables point to their quota through IdQuotaRiparto, not through a key named after this
        // type.
        modelBuilder
        .HasMany(z => z.condominitabelle)
        .WithOne(z => z.condominiquote)
        .HasForeignKey(z => z.IdQuotaRiparto);

        // The per-unit quota mapping also configures this link from its side, with the same
        // IdQuota key.
        modelBuilder
        .HasMany(z => z.condominiquotecondomini)
        .WithOne(z => z.condominiquote)
        .HasForeignKey(z => z.IdQuota);
     }
   }
}
