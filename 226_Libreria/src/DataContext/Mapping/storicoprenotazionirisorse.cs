/*
 * Sets decimal precision for a quantity and two prices, with tighter limits on the prices than on
 * the quantity.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionirisorse : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionirisorse>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionirisorse> modelBuilder)
    {
        // (6, 2) caps the quantity at 9999.99.
        modelBuilder.Property(x => x.QuantitaRisorsa).HasPrecision(6, 2);
        // (5, 2) caps each price at 999.99, so 1000.00 does not fit; PrezzoBambini below has the
        // same limit.
        modelBuilder.Property(x => x.PrezzoAdulti).HasPrecision(5, 2);
        modelBuilder.Property(x => x.PrezzoBambini).HasPrecision(5, 2);
    }
}
