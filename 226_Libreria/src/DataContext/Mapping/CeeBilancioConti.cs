/*
 * Configures ceebilancioconti rows as children of one ceebilanciovalori row through
 * IdCeeBilancioValori.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ceebilancioconti : IEntityTypeConfiguration<Libreria.Model.ceebilancioconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ceebilancioconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ceebilanciovalori)
                    .WithMany(z => z.ceebilancioconti)
                    .HasForeignKey(z => z.IdCeeBilancioValori);

            // Precision 10 with scale 2 allows amounts up to 99999999.99, wider than the payslip
            // amounts.
            modelBuilder.Property(x => x.Importo).HasPrecision(10, 2);
        }
    }
}
