/*
 * Tells EF Core how a movement relates to its company and counterparty and to the rows that hang
 * off it, and how its amount is stored. Child rows point back through two different key names:
 * partite and partiteincassi use IdCondominimovimenti, while detail and payment rows use
 * IdMovimento.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps an accounting movement with bridator company, counterparty, and four child collections keyed
    /// by movement.
    /// </summary>
    public class condominimovimenti : IEntityTypeConfiguration<Libreria.Model.condominimovimenti>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominimovimenti> modelBuilder)
      {
        // The company key here is IdCondominio, as in the consuntivo and preventivo mappings.
        modelBuilder
        .HasOne(z => z.aziende) 
        .WithMany(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdCondominio);

        modelBuilder
        .HasOne(z => z.clifor) 
        .WithMany(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdClifor);

        modelBuilder
        .HasMany(z => z.partite)
        .WithOne(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdCondominimovimenti);

        modelBuilder
        .HasMany(z => z.partiteincassi)
        .WithOne(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdCondominimovimenti);

        // The detail and payment mappings also configure these two links from their side with the
        // same IdMovimento key, so the two declarations must stay in step.
        modelBuilder
        .HasMany(z => z.condominimovimentidettaglio)
        .WithOne(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdMovimento);

        modelBuilder
        .HasMany(z => z.condominimovimentipagamenti)
        .WithOne(z => z.condominimovimenti)
        .HasForeignKey(z => z.IdMovimento);

        modelBuilder
        .Property(x => x.Importo)
        .HasPrecision(8, 2);
     }
   }
}
