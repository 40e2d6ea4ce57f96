/*
 * Configures modellicontabili from the parent side, declaring three one-to-many relationships
 * whose children are causalicontabili, modellicontabiliconti and modellicontabiliiva.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class modellicontabili : IEntityTypeConfiguration<Model.modellicontabili>
    {
        public void Configure(EntityTypeBuilder<Model.modellicontabili> modelBuilder)
        {
            modelBuilder.HasMany(z => z.causalicontabili).WithOne(z => z.modellicontabili).HasForeignKey(z => z.IdModellicontabili);
            // The child key here is IdModellocontabili, not IdModellicontabili as on the other two
            // children; modellicontabiliconti's own mapping uses the same key.
            modelBuilder.HasMany(z => z.modellicontabiliconti).WithOne(z => z.modellicontabili).HasForeignKey(z => z.IdModellocontabili);
            modelBuilder.HasMany(z => z.modellicontabiliiva).WithOne(z => z.modellicontabili).HasForeignKey(z => z.IdModellicontabili);
        }
    }
}
