/*
 * Ties each serviziquote row to one articoli row. It also fixes decimal precision for eight quota
 * columns, four QuotaReparto and four QuotaBeverageReparto, so each is stored with two decimals.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class serviziquote : IEntityTypeConfiguration<Libreria.Model.serviziquote>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.serviziquote> modelBuilder)
        {
            // The key is IdServizio, not a name built from articoli, so it must be given
            // explicitly. The servizireparti mapping uses the same property name for its own link
            // to articoli.
            modelBuilder.HasOne(z => z.articoli)
                    .WithMany(z => z.serviziquote)
                    .HasForeignKey(z => z.IdServizio);

            // Precision 5 with scale 2 allows values up to 999.99. A quota such as 33.33 fits, and
            // 1000.00 does not.
            modelBuilder.Property(x => x.QuotaReparto01)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaReparto02)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaReparto03)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaReparto04)
                .HasPrecision(5, 2);

            // The four beverage quota columns use the same 5,2 precision as the four QuotaReparto
            // columns above.
            modelBuilder.Property(x => x.QuotaBeverageReparto01)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaBeverageReparto02)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaBeverageReparto03)
                .HasPrecision(5, 2);

            modelBuilder.Property(x => x.QuotaBeverageReparto04)
                .HasPrecision(5, 2);
        }
    }
}
