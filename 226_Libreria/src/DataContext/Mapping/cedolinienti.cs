/*
 * Maps cedolinienti rows for Entity Framework Core, tying each to one cedolini record through
 * IdCedolini and one ritenuteenti record through IdEnte, then fixing decimal precision for its
 * Imponibile, Contributo and Agevolazione amounts. The four Imponibile columns use precision 9 and
 * every other amount uses 8, so an Imponibile value can have one more integer digit than any
 * contribution column.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinienti : IEntityTypeConfiguration<Model.cedolinienti>
{
    public void Configure(EntityTypeBuilder<Model.cedolinienti> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.cedolini)
            .WithMany(z => z.cedolinienti)
            .HasForeignKey(z => z.IdCedolini);

        modelBuilder.HasOne(z => z.ritenuteenti)
            .WithMany(z => z.cedolinienti)
            .HasForeignKey(z => z.IdEnte);
        
        // Scale 2 with precision 9 allows at most 9999999.99, while the precision-8 columns below
        // stop at 999999.99, so a larger value will not fit them.
        modelBuilder.Property(x => x.Imponibile).HasPrecision(9, 2);
        modelBuilder.Property(x => x.Imponibile1).HasPrecision(9, 2);
        modelBuilder.Property(x => x.Imponibile2).HasPrecision(9, 2);
        modelBuilder.Property(x => x.ContributoDipendente1).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoDipendente2).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoAzienda1).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoAzienda2).HasPrecision(8, 2);
        modelBuilder.Property(x => x.Agevolazione1).HasPrecision(8, 2);
        modelBuilder.Property(x => x.Agevolazione2).HasPrecision(8, 2);
        modelBuilder.Property(x => x.Imponibile3).HasPrecision(9, 2);
        modelBuilder.Property(x => x.ContributoDipendente3).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoAzienda3).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoApe).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ContributoFSN).HasPrecision(8, 2);

    }
}
