/*
 * Maps cedolinieventiedilizia rows for Entity Framework Core, linking each to one cedolinieventi
 * event through IdCedoliniEventi and one cedolini record through IdCedolini, then fixing the
 * precision of fifteen decimal amounts. The two keys are stored as separate columns, each with its
 * own relationship.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinieventiedilizia : IEntityTypeConfiguration<Model.cedolinieventiedilizia>
{
    /// <summary>
    /// The event side of this link is also declared in cedolinieventi with HasMany, and the two
    /// declarations describe one relationship, so they must stay consistent.
    /// </summary>
    public void Configure(EntityTypeBuilder<Model.cedolinieventiedilizia> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.cedolinieventi)
            .WithMany(z => z.cedolinieventiedilizia)
            .HasForeignKey(z => z.IdCedoliniEventi);

        modelBuilder.HasOne(z => z.cedolini)
            .WithMany(z => z.cedolinieventiedilizia)
            .HasForeignKey(z => z.IdCedolini);
        
        // Precision 5 with scale 2 allows at most 999.99 for the three ImportoGiornaliero columns
        // and ImportoRiduzione.
        modelBuilder.Property(x => x.ImportoGiornaliero1).HasPrecision(5, 2);
        modelBuilder.Property(x => x.ImportoGiornaliero2).HasPrecision(5, 2);
        modelBuilder.Property(x => x.ImportoGiornaliero3).HasPrecision(5, 2);
        modelBuilder.Property(x => x.ImportoRiduzione).HasPrecision(5, 2);
        // ImportoCoefficiente and IntegrazioneCoefficiente columns get one more integer digit, up
        // to 9999.99, and IntegrazioneCoefficiente starts at 0, so it has six columns against
        // five.
        modelBuilder.Property(x => x.ImportoCoefficiente1).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoCoefficiente2).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoCoefficiente3).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoCoefficiente4).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoCoefficiente5).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente0).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente1).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente2).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente3).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente4).HasPrecision(6, 2);
        modelBuilder.Property(x => x.IntegrazioneCoefficiente5).HasPrecision(6, 2);
    }
}
