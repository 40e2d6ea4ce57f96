/*
 * Maps moduliattivi as a child of moduli through IdModulo and as parent of moduliattivianno rows
 * keyed by IdModuliAttivi; both relationships are also declared from the other side.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class moduliattivi : IEntityTypeConfiguration<Model.moduliattivi>
    {
        public void Configure(EntityTypeBuilder<Model.moduliattivi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.moduli).WithMany(z => z.moduliattivi).HasForeignKey(z => z.IdModulo);
            modelBuilder.HasMany(z => z.moduliattivianno).WithOne(z => z.moduliattivi).HasForeignKey(z => z.IdModuliAttivi);
        }
    }
}
