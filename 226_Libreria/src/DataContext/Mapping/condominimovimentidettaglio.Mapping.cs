/*
 * Attaches each movement detail row to five parents (its movement, table, stairwell, unit and unit
 * quota) and stores its amount with two decimals.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class condominimovimentidettaglio : IEntityTypeConfiguration<Libreria.Model.condominimovimentidettaglio>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominimovimentidettaglio> modelBuilder)
      {
        // The movement, stairwell, unit and unit-quota links are also configured from the parent's
        // mapping, so key names must stay equal on both sides.
        modelBuilder
        .HasOne(z => z.condominimovimenti) 
        .WithMany(z => z.condominimovimentidettaglio)
        .HasForeignKey(z => z.IdMovimento);

        modelBuilder
        .HasOne(z => z.condominitabelle) 
        .WithMany(z => z.condominimovimentidettaglio)
        .HasForeignKey(z => z.IdTabella);

        modelBuilder
        .HasOne(z => z.condominiscale) 
        .WithMany(z => z.condominimovimentidettaglio)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasOne(z => z.condomini) 
        .WithMany(z => z.condominimovimentidettaglio)
        .HasForeignKey(z => z.IdCondomino);

        modelBuilder
        .HasOne(z => z.condominiquotecondomini) 
        .WithMany(z => z.condominimovimentidettaglio)
        .HasForeignKey(z => z.IdQuotaCondomino);

        // Allows values up to 999999.99, the same precision as the parent movement's Importo.
        modelBuilder
        .Property(x => x.Importo)
        .HasPrecision(8, 2);
     }
   }
}
