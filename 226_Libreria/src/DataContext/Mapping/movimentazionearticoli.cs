/*
 * Maps movimentazionearticoli to its movimentimagazzinoarticoli parent and to a referenti row, and
 * sets the decimal precision of Quantita.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class movimentazionearticoli : IEntityTypeConfiguration<Model.movimentazionearticoli>
    {
        public void Configure(EntityTypeBuilder<Model.movimentazionearticoli> modelBuilder)
        {
            modelBuilder.HasOne(z => z.movimentimagazzinoarticoli).WithMany(z => z.movimentazionearticoli).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            modelBuilder.HasOne(z => z.referenti).WithMany(z => z.movimentazionearticoli).HasForeignKey(z => z.IdReferente);
            // Precision 12 with scale 5 leaves seven integer digits, so the largest quantity is
            // 9999999.99999.
            modelBuilder.Property(x => x.Quantita).HasPrecision(12, 5);
        }
    }
}
