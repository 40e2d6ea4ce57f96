/*
 * Maps moduliattivianno so each row belongs to one moduliattivi row through IdModuliAttivi,
 * matching the HasMany declaration in moduliattivi's configuration.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class moduliattivianno : IEntityTypeConfiguration<Model.moduliattivianno>
    {
        public void Configure(EntityTypeBuilder<Model.moduliattivianno> modelBuilder)
        {
            modelBuilder.HasOne(z => z.moduliattivi).WithMany(z => z.moduliattivianno).HasForeignKey(z => z.IdModuliAttivi);
        }
    }
}
