/*
 * Sets the decimal precision of the three amount columns on this entity. Precision (8, 2) means
 * eight digits in all with two after the point, so each column holds up to 999999.99.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionipagamentionline : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionipagamentionline>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionipagamentionline> modelBuilder)
    {
        modelBuilder.Property(x => x.ImportoTransazione).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ImportoPrenotazione).HasPrecision(8, 2);
        modelBuilder.Property(x => x.ImportoNoShow).HasPrecision(8, 2);

    }
}
