/*
 * Configures the reservation charge entity for EF Core. Each link names its foreign key
 * explicitly, and the addebiti rows point back to the charge through IdPrenotazioniAddebiti. The
 * quantity and value columns get fixed decimal precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a reservation charge to bridator detail row, item, department, customer and posted charges.
    /// </summary>
    public class prenotazioniaddebiti : IEntityTypeConfiguration<Model.prenotazioniaddebiti>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazioniaddebiti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prenotazionidettaglio).WithMany(z => z.prenotazioniaddebiti)
              .HasForeignKey(z => z.IdPrenotazioniDettaglio);

            // The item (articoli) link uses the IdServizio property rather than a property named
            // after articoli.
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.prenotazioniaddebiti)
              .HasForeignKey(z => z.IdServizio);

            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.prenotazioniaddebiti)
              .HasForeignKey(z => z.IdReparto);

            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.prenotazioniaddebiti)
              .HasForeignKey(z => z.IdClifor);

            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.prenotazioniaddebiti)
              .HasForeignKey(z => z.IdPrenotazioniAddebiti);

            // Six digits with two decimals let Quantita reach 9999.99. Valore, with seven digits,
            // reaches 99999.99.
            modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
        }
    }
}
