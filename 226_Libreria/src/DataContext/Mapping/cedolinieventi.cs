/*
 * Maps cedolinieventi rows for Entity Framework Core. Each event belongs to one rapportilavoro
 * record through IdRapportoLavoro and is the parent of three child collections,
 * cedolinieventicalcoli, cedolinieventiedilizia and giustificativiassenze, each keyed by
 * IdCedoliniEventi. Nine decimal fields then get fixed precision. The calcoli and edilizia links
 * are also declared from the child side in their own mapping classes, so both declarations must
 * name the same navigations and key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinieventi : IEntityTypeConfiguration<Model.cedolinieventi>
{
    public void Configure(EntityTypeBuilder<Model.cedolinieventi> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.rapportilavoro)
            .WithMany(z => z.cedolinieventi)
            .HasForeignKey(z => z.IdRapportoLavoro);

        // Calculations, construction rows and absence records each hang off an event through the
        // same IdCedoliniEventi column name, each in bridator own table.
        modelBuilder.HasMany(z => z.cedolinieventicalcoli)
            .WithOne(z => z.cedolinieventi)
            .HasForeignKey(z => z.IdCedoliniEventi);

        modelBuilder.HasMany(z => z.cedolinieventiedilizia)
            .WithOne(z => z.cedolinieventi)
            .HasForeignKey(z => z.IdCedoliniEventi);
        
        modelBuilder.HasMany(z => z.giustificativiassenze)
            .WithOne(z => z.cedolinieventi)
            .HasForeignKey(z => z.IdCedoliniEventi);
        
        // Precision 7 with scale 2 allows up to 99999.99, while the precision-5 fields below stop
        // at 999.99.
        modelBuilder.Property(x => x.ImponibileIndennita).HasPrecision(7
            , 2);
        modelBuilder.Property(x => x.RateiIndennita).HasPrecision(7
            , 2);
        modelBuilder.Property(x => x.AltriCompensiIndennita).HasPrecision(7
            , 2);
        modelBuilder.Property(x => x.OreIndennita).HasPrecision(5, 2);
        modelBuilder.Property(x => x.FeriePermessiIndennita).HasPrecision(7
            , 2);
        modelBuilder.Property(x => x.PercentualeRiduzioneSolidarietaB).HasPrecision(5
            , 2);
        modelBuilder.Property(x => x.CISOARetrGiornMP).HasPrecision(5, 2);
        modelBuilder.Property(x => x.OreLavorabiliMP).HasPrecision(5, 2);
        modelBuilder.Property(x => x.OreLavorabiliMedieMP).HasPrecision(5
            , 2);
        
    }
}
