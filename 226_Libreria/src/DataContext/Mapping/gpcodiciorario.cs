/*
 * Sets gpcodiciorario as the parent side of four one-to-many links: its detail rows, shifts,
 * contract settings and daily records. Each child's own mapping declares the same link from the
 * other end, so both ends must name the same key property.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpcodiciorario : IEntityTypeConfiguration<Libreria.Model.gpcodiciorario> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpcodiciorario> modelBuilder) {
            modelBuilder.HasMany<Libreria.Model.gpcodiciorariodettaglio>(z => z.gpcodiciorariodettaglio)
                 .WithOne(z => z.gpcodiciorario)
                 .HasForeignKey(z => z.IdGpCodiciOrario);

            // The key here is IdCodiciOrario, while the sibling links use IdGPCodiciOrario or
            // IdGpCodiciOrario; keep each name as it is on bridator entity.
            modelBuilder.HasMany<Libreria.Model.gpturni>(z => z.gpturni)
                 .WithOne(z => z.gpcodiciorario)
                 .HasForeignKey(z => z.IdCodiciOrario);

            // gprapportilavoro and gpdatigiornalieri both use IdGPCodiciOrario, which matches the
            // key named in their own mappings.
            modelBuilder.HasMany<Libreria.Model.gprapportilavoro>(z => z.gprapportilavoro)
                 .WithOne(z => z.gpcodiciorario)
                 .HasForeignKey(z => z.IdGPCodiciOrario);

            modelBuilder.HasMany<Libreria.Model.gpdatigiornalieri>(z => z.gpdatigiornalieri)
                 .WithOne(z => z.gpcodiciorario)
                 .HasForeignKey(z => z.IdGPCodiciOrario);
        }
    }
}
