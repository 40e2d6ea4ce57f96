/*
 * Gives EF Core the decimal precision and scale of each numeric column of the enpalstestata
 * entity, pairing eight ScaglioneN columns with eight MassimaleN columns; no key or relationship
 * is set here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class enpalstestata : IEntityTypeConfiguration<Model.enpalstestata>
    {
        public void Configure(EntityTypeBuilder<Model.enpalstestata> modelBuilder)
        {
            // Precision 4, scale 2 leaves two integer digits, so the largest storable value is
            // 99.99.
            modelBuilder.Property(x => x.MinimaleGiornaliero).HasPrecision(4, 2);
            modelBuilder.Property(x => x.MassimaleSolidarieta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Scaglione1).HasPrecision(8, 2);
            // Each MassimaleN is (6, 2) and tops out at 9999.99, while the ScaglioneN beside it is
            // (8, 2) and reaches 999999.99.
            modelBuilder.Property(x => x.Massimale1).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione2).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale2).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione3).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale3).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione4).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale4).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione5).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale5).HasPrecision(6, 2);
            // Scaglione6 alone keeps four decimals (10, 4) but still has six integer digits like
            // the other Scaglione columns, for example up to 999999.9999.
            modelBuilder.Property(x => x.Scaglione6).HasPrecision(10, 4);
            modelBuilder.Property(x => x.Massimale6).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione7).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale7).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Scaglione8).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Massimale8).HasPrecision(6, 2);
        }
    }
}
