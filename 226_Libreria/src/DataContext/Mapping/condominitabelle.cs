/*
 * Configures EF Core relationships for condominitabelle. Each row belongs to one aziende and one
 * condominiquote, and five dependent collections point back to it through IdTabella.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// The full namespace is needed because the bare name here means this mapping class.
/// </summary>
public class condominitabelle : IEntityTypeConfiguration<Libreria.Model.condominitabelle>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.condominitabelle> modelBuilder)
    {
        modelBuilder.HasOne(z => z.aziende).WithMany(z => z.condominitabelle).HasForeignKey(z => z.IdAzienda);
        modelBuilder.HasOne(z => z.condominiquote).WithMany(z => z.condominitabelle).HasForeignKey(z => z.IdQuotaRiparto);

        // condominitabellescale declares this same link from its own side, so the navigations and
        // the key must change together.
        modelBuilder.HasMany(z => z.condominitabellescale).WithOne(z => z.condominitabelle).HasForeignKey(z => z.IdTabella);
        modelBuilder.HasMany(z => z.condominimillesimi).WithOne(z => z.condominitabelle).HasForeignKey(z => z.IdTabella);
        modelBuilder.HasMany(z => z.condominipreventivo).WithOne(z => z.condominitabelle).HasForeignKey(z => z.IdTabella);
        modelBuilder.HasMany(z => z.condominimovimentidettaglio).WithOne(z => z.condominitabelle).HasForeignKey(z => z.IdTabella);
        modelBuilder.HasMany(z => z.condominiconsuntivo).WithOne(z => z.condominitabelle).HasForeignKey(z => z.IdTabella);

        // Precision 7 with scale 3 allows values up to 9999.999.
        modelBuilder.Property(x => x.TotaleMillesimi).HasPrecision(7, 3);
    }
}
