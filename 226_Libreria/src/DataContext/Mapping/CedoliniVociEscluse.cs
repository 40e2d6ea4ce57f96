/*
 * Configures cedolinivociescluse rows as children of one cedolini payslip, keyed by IdCedolini and
 * listed in the payslip's cedolinivociescluse collection. No column settings beyond the convention
 * defaults are applied.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cedolinivociescluse : IEntityTypeConfiguration<Libreria.Model.cedolinivociescluse>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cedolinivociescluse> modelBuilder)
        {
            modelBuilder.HasOne(z => z.cedolini)
                   .WithMany(z => z.cedolinivociescluse)
                   .HasForeignKey(z => z.IdCedolini);

        }
    }
}
