/*
 * Keys contributidomestici by Anno, so a year can appear only once, and gives all nineteen decimal
 * columns the same precision 4 with scale 2. No relationships are set here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contributidomestici : IEntityTypeConfiguration<Libreria.Model.contributidomestici>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contributidomestici> modelBuilder)
    {
        // Because Anno is the key, inserting a second row for the same year fails as a duplicate
        // key.
        modelBuilder.HasKey(z => z.Anno);

        // Precision 4 with scale 2 leaves two integer digits, so 99.99 is the largest value and
        // anything of 100 or more does not fit.
        modelBuilder.Property(x => x.ValoreOrario1).HasPrecision(4, 2);
        modelBuilder.Property(x => x.ValoreOrario2).HasPrecision(4, 2);
        modelBuilder.Property(x => x.ValoreOrario3).HasPrecision(4, 2);

        modelBuilder.Property(x => x.QuotaAzienda1).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaAzienda2).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaAzienda3).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaCuaf1).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaCuaf2).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaCuaf3).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaDipendente1).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaDipendente2).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaDipendente3).HasPrecision(4, 2);
        // The quotas suffixed 24 and the TD quotas share the same limit as the numbered ones.
        modelBuilder.Property(x => x.QuotaAzienda24).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaCuaf24).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaDipendente24).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaTD1).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaTD2).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaTD3).HasPrecision(4, 2);
        modelBuilder.Property(x => x.QuotaTD4).HasPrecision(4, 2);

    }
}
