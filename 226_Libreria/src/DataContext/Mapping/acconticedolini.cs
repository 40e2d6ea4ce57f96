/*
 * Configures the foreign keys of the advance entity and the precision of its amount. In each of
 * the three links, the parent's inverse collection is named acconticedolini.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links an advance to bridator employment relation, payslip type and payslip.
    /// </summary>
    public class acconticedolini : IEntityTypeConfiguration<Libreria.Model.acconticedolini>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.acconticedolini> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro).WithMany(z => z.acconticedolini).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasOne(z => z.cedolinitipi).WithMany(z => z.acconticedolini).HasForeignKey(z => z.IdCedoliniTipi);
            modelBuilder.HasOne(z => z.cedolini).WithMany(z => z.acconticedolini).HasForeignKey(z => z.IdCedolini);
            // Precision 8 with scale 2 allows six integer digits, so Importo ranges up to
            // 999,999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(8, 2);
        }
    }
}
