/*
 * Registers four relationships for ceebilancio. Two point upward through IdAzienda and
 * IdProfiloNi, and two point downward, keyed by IdCeeBilancio. The downward ones are described
 * again from the child side in the ceebilancioni and ceebilanciovalori mappings.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a statutory balance sheet, owned by a company and a profile, parent of bridator notes and
    /// values.
    /// </summary>
    public class ceebilancio : IEntityTypeConfiguration<Libreria.Model.ceebilancio>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ceebilancio> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende)
                    .WithMany(z => z.ceebilancio)
                    .HasForeignKey(z => z.IdAzienda);

            modelBuilder.HasOne(z => z.profilini)
                   .WithMany(z => z.ceebilancio)
                   .HasForeignKey(z => z.IdProfiloNi);

            // This must keep the same navigations and key as the ceebilancioni mapping, or the two
            // configurations disagree about one relationship.
            modelBuilder.HasMany(z => z.ceebilancioni)
                .WithOne(z => z.ceebilancio)
                .HasForeignKey(z => z.IdCeeBilancio);

            modelBuilder.HasMany(z => z.ceebilanciovalori)
                .WithOne(z => z.ceebilancio)
                .HasForeignKey(z => z.IdCeeBilancio);
        }
    }
}
