/*
 * Maps moduliprofili as a join between profili (IdProfilo) and moduli (IdModulo); each parent
 * lists its rows in a moduliprofili collection, and moduli's configuration declares the same
 * moduli link.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class moduliprofili : IEntityTypeConfiguration<Model.moduliprofili>
    {
        public void Configure(EntityTypeBuilder<Model.moduliprofili> modelBuilder)
        {
            modelBuilder.HasOne(z => z.profili).WithMany(z => z.moduliprofili).HasForeignKey(z => z.IdProfilo);
            modelBuilder.HasOne(z => z.moduli).WithMany(z => z.moduliprofili).HasForeignKey(z => z.IdModulo);
        }
    }
}
