/*
 * Maps movimentiapparticoli lines to their movimentiapp header, an articoli item, a
 * partitescadenze entry and a movimentimagazzino row, makes them parents of movimentiapplotti, and
 * sets decimal precision for quantity, price and discounts.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class movimentiapparticoli : IEntityTypeConfiguration<Model.movimentiapparticoli>
    {
        public void Configure(EntityTypeBuilder<Model.movimentiapparticoli> modelBuilder)
        {
            modelBuilder.HasOne(z => z.movimentiapp).WithMany(z => z.movimentiapparticoli).HasForeignKey(z => z.IdMovimentiApp);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.movimentiapparticoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasOne(z => z.partitescadenze).WithMany(z => z.movimentiapparticoli).HasForeignKey(z => z.IdPartitaScadenza);
            modelBuilder.HasOne(z => z.movimentimagazzino).WithMany(z => z.movimentiapparticoli).HasForeignKey(z => z.IdMovimentiMagazzino);
            modelBuilder.HasMany(z => z.movimentiapplotti).WithOne(z => z.movimentiapparticoli).HasForeignKey(z => z.IdMovimentiappArticolo);
            modelBuilder.Property(x => x.Quantita).HasPrecision(12, 5);
            // Precision 12 with scale 6 gives six integer and six fractional digits, so
            // PrezzoUnitario tops out at 999999.999999.
            modelBuilder.Property(x => x.PrezzoUnitario).HasPrecision(12, 6);
            // Precision 4 with scale 2 caps each Sconto value at 99.99.
            modelBuilder.Property(x => x.Sconto01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto02).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto03).HasPrecision(4, 2);
            // ScontoImporto uses precision 6 with scale 2, so its maximum is 9999.99.
            modelBuilder.Property(x => x.ScontoImporto).HasPrecision(6, 2);
        }
    }
}
