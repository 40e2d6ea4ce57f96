/*
 * Tells Entity Framework Core how movimentihaccp rows relate and are stored: each links to one
 * deposito and one articoli row, and all ten per-department quantity columns share one decimal
 * size.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class movimentihaccp : IEntityTypeConfiguration<Libreria.Model.movimentihaccp>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.movimentihaccp> modelBuilder)
        {
            // The one-member anonymous type gives a single-column foreign key, and one deposito
            // can own many movements.
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.movimentihaccp).HasForeignKey(z => new { z.IdDeposito});
	modelBuilder.HasOne(z => z.articoli).WithMany(z => z.movimentihaccp).HasForeignKey(z => new { z.IdArticoli});
	
			// Precision 6 and scale 3 cap each value at 999.999, so 1000 does not fit.
			modelBuilder.Property(x => x.QuantitaReparto01).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto02).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto03).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto04).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto05).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto06).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto07).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto08).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto09).HasPrecision(6, 3);
	modelBuilder.Property(x => x.QuantitaReparto10).HasPrecision(6, 3);
        }
    }
}
