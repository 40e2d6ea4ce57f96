/*
 * Configures ceebilancioni as the middle link between one ceebilancio and many ceebilancionivalori
 * rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ceebilancioni : IEntityTypeConfiguration<Libreria.Model.ceebilancioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ceebilancioni> modelBuilder)
        {
            // This is the same relationship as the HasMany call in the ceebilancio mapping, seen
            // from this side, and both must name the same key, IdCeeBilancio.
            modelBuilder.HasOne(z => z.ceebilancio)
                    .WithMany(z => z.ceebilancioni)
                    .HasForeignKey(z => z.IdCeeBilancio);

            modelBuilder.HasMany(z => z.ceebilancionivalori)
                   .WithOne(z => z.ceebilancioni)
                   .HasForeignKey(z => z.IdCeeBilancioNI);
        }
    }
}
