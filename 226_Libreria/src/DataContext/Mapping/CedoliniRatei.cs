using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps each accrual instalment on a payslip, joining it to bridator employment accrual and bridator
    /// payslip.
    /// </summary>
    public class cedoliniratei : IEntityTypeConfiguration<Libreria.Model.cedoliniratei>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cedoliniratei> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavororatei)
                    .WithMany(z => z.cedoliniratei)
                    .HasForeignKey(z => z.IdRapportiLavoroRatei);

            modelBuilder.HasOne(z => z.cedolini)
                    .WithMany(z => z.cedoliniratei)
                    .HasForeignKey(z => z.IdCedolini);

            // Precision 7, scale 2 allows at most 99999.99; a larger instalment will not fit the
            // column.
            modelBuilder.Property(x => x.ImportoRata).HasPrecision(7, 2);

        }
    }
}
