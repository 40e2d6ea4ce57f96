/*
 * Sets the decimal sizes of three anftestata columns and configures no relationships.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anftestata : IEntityTypeConfiguration<Libreria.Model.anftestata>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anftestata> modelBuilder)
        {
            // All three columns use precision 4, scale 2, so each accepts values from -99.99 to
            // 99.99.
            modelBuilder
                .Property(x => x.Valoreadetrarre1)
                .HasPrecision(4, 2);
            modelBuilder
                .Property(x => x.Valoreadetrarre2)
                .HasPrecision(4, 2);
            modelBuilder
                .Property(x => x.IncrementoImporto)
                .HasPrecision(4, 2);

        }
    }
}
