/*
 * Declares both ends of the chain around ceebilanciovalori: upward to ceebilancio through
 * IdCeeBilancio and downward to ceebilancioconti through IdCeeBilancioValori.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps balance sheet values, the link between a balance sheet and bridator accounts.
    /// </summary>
    public class ceebilanciovalori : IEntityTypeConfiguration<Libreria.Model.ceebilanciovalori>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ceebilanciovalori> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ceebilancio)
                    .WithMany(z => z.ceebilanciovalori)
                    .HasForeignKey(z => z.IdCeeBilancio);

            // The ceebilancioconti mapping declares this same relationship from the child side, so
            // a change to the key must be made in both places.
            modelBuilder.HasMany(z => z.ceebilancioconti)
                    .WithOne(z => z.ceebilanciovalori)
                    .HasForeignKey(z => z.IdCeeBilancioValori);
        }
    }
}
