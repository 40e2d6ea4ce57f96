using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures a plan cost row, which owns bridator prefixes and bridator time bands.
    /// </summary>
    public class pianitelefonicicosti :
        IEntityTypeConfiguration<Libreria.Model.pianitelefonicicosti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pianitelefonicicosti> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.pianitelefonici)
                .WithMany( z => z.pianitelefonicicosti)
                .HasForeignKey( z => z.IdPianiTelefonici);

            // Prefixes and time bands share IdPianiTelefoniciCosti as their foreign key, each on
            // bridator own table.
            modelBuilder
                .HasMany( z => z.pianitelefoniciprefissi)
                .WithOne( z => z.pianitelefonicicosti)
                .HasForeignKey( z => z.IdPianiTelefoniciCosti);

            modelBuilder
                .HasMany( z => z.pianitelefonicicostiorari)
                .WithOne( z => z.pianitelefonicicosti)
                .HasForeignKey( z => z.IdPianiTelefoniciCosti);

            // Scale 4 allows sub-cent rates; precision 6 leaves two integer digits, so the maximum
            // is 99.9999.
            modelBuilder.Property(x=>x.CostoRisposta)
                .HasPrecision(6, 4);
            
            // The rounding step shares the same range, e.g. 0.0100 rounds to the cent.
            modelBuilder.Property(x=>x.ArrotondamentoCosto)
                .HasPrecision(6, 4);
            
            modelBuilder.Property(x=>x.CostoMinimo)
                .HasPrecision(6, 4);
                    
        }
    }
}
