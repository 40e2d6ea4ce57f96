/*
 * Configures ceebilancionivalori rows as children of one ceebilancioni row through
 * IdCeeBilancioNI, matching the HasMany declared in the ceebilancioni mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ceebilancionivalori : IEntityTypeConfiguration<Libreria.Model.ceebilancionivalori>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ceebilancionivalori> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ceebilancioni)
                    .WithMany(z => z.ceebilancionivalori)
                    .HasForeignKey(z => z.IdCeeBilancioNI);
        }
    }
}
