/*
 * Ties each giacenze row to one articolideposito row through IdArticoloDeposito and fixes the size
 * of its quantity and value decimal columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class giacenze : IEntityTypeConfiguration<Libreria.Model.giacenze> {
        public void Configure(EntityTypeBuilder<Libreria.Model.giacenze> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.articolideposito>(z => z.articolideposito)
                 .WithMany(z => z.giacenze)
                 .HasForeignKey(z => z.IdArticoloDeposito);

            // Precision 12 with scale 5 leaves seven integer digits, up to 9999999.99999. The
            // value columns at (11, 2) hold nine integer digits and two decimals.
            modelBuilder.Property(x => x.InizialeQuantita).HasPrecision(12, 5);
            modelBuilder.Property(x => x.InizialeValore).HasPrecision(11, 2);
            // This quantity uses precision 8 with scale 5, leaving three integer digits: 999.99999
            // fits and 1000 does not.
            modelBuilder.Property(x => x.StockQuantita).HasPrecision(8, 5);
            modelBuilder.Property(x => x.LifoQuantita).HasPrecision(12, 5);
            modelBuilder.Property(x => x.LifoValore).HasPrecision(11, 2);
            modelBuilder.Property(x => x.QuantitaAllaData).HasPrecision(12, 5);
            modelBuilder.Property(x => x.QuantitaInventariata).HasPrecision(12, 5);
            modelBuilder.Property(x => x.CostoUltimoAnnoPrecedente).HasPrecision(12, 5);
        }
    }
}
