/*
 * Configures cedolinitipi as the principal of three one-to-many relationships. The cedolini,
 * acconticedolini and cedolininumerazioni rows each point back to one cedolinitipi through their
 * own IdCedoliniTipi.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cedolinitipi : IEntityTypeConfiguration<Libreria.Model.cedolinitipi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cedolinitipi> modelBuilder)
        {
            modelBuilder.HasMany(z => z.cedolini)
                    .WithOne(z => z.cedolinitipi)
                    .HasForeignKey(z => z.IdCedoliniTipi);

            // Each dependent type has its own IdCedoliniTipi property, so the three relationships
            // are independent of one another.
            modelBuilder.HasMany(z => z.acconticedolini)
                    .WithOne(z => z.cedolinitipi)
                    .HasForeignKey(z => z.IdCedoliniTipi);

            modelBuilder.HasMany(z => z.cedolininumerazioni)
                    .WithOne(z => z.cedolinitipi)
                    .HasForeignKey(z => z.IdCedoliniTipi);
        }
    }
}
