/*
 * Configures the stairwell side of six relationships: one up to the company and five down to rows
 * that carry IdScala. Four of the downward links (units, preventivo, detail and consuntivo) are
 * also declared from the child's mapping, so both declarations must keep the same key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a stairwell to bridator company and to every entity that carries IdScala.
    /// </summary>
    public class condominiscale : IEntityTypeConfiguration<Libreria.Model.condominiscale>
    {
      public void Configure(EntityTypeBuilder<Libreria.Model.condominiscale> modelBuilder)
      {
        // The company key here is IdAzienda, while consuntivo, preventivo and movement rows reach
        // the company through IdCondominio.
        modelBuilder
        .HasOne(z => z.aziende) 
        .WithMany(z => z.condominiscale)
        .HasForeignKey(z => z.IdAzienda);

        modelBuilder
        .HasMany(z => z.condominitabellescale)
        .WithOne(z => z.condominiscale)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasMany(z => z.condomini)
        .WithOne(z => z.condominiscale)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasMany(z => z.condominipreventivo)
        .WithOne(z => z.condominiscale)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasMany(z => z.condominimovimentidettaglio)
        .WithOne(z => z.condominiscale)
        .HasForeignKey(z => z.IdScala);

        modelBuilder
        .HasMany(z => z.condominiconsuntivo)
        .WithOne(z => z.condominiscale)
        .HasForeignKey(z => z.IdScala);
     }
   }
}
