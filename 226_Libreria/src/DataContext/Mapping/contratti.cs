/*
 * Configures contratti in EF Core: it belongs to one settori, is the principal of eleven dependent
 * collections all keyed by IdContratto, and fixes decimal precision for six numeric columns. The
 * contrattimaggiorazioni and contrattiferie links are also declared from the dependent side.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// The class shares the model type's name, so the generic argument spells out the full namespace.
/// </summary>
public class contratti : IEntityTypeConfiguration<Libreria.Model.contratti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contratti> modelBuilder)
    {

        // One settori row may own many contratti, and IdSettore holds its key.
        modelBuilder.HasOne(z => z.settori).WithMany(z => z.contratti).HasForeignKey(z => z.IdSettore);

        // Each collection below uses IdContratto as bridator key. Renaming it on any dependent entity
        // means changing the matching line here and in that entity's own mapping.
        modelBuilder.HasMany(z => z.livelli).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.valoripaga).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        // rapportilavorovarianti also refers to contrattiferie through two other keys; this link
        // uses IdContratto only.
        modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.contrattimaggiorazioni).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.apprendistato).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.vocipaga).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.vocipagaselezioni).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.integrazioni).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.aziendeattivitacontratti).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.contrattiferie).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasMany(z => z.elementicalcolo).WithOne(z => z.contratti).HasForeignKey(z => z.IdContratto);

        // DivisoreOrario allows up to 999.99. The other five columns use precision 4 with scale 2,
        // so they hold at most 99.99.
        modelBuilder.Property(x => x.DivisoreOrario).HasPrecision(5, 2);
        modelBuilder.Property(x => x.DivisoreGiornaliero).HasPrecision(4, 2);
        modelBuilder.Property(x => x.OreSettimanali).HasPrecision(4, 2);
        modelBuilder.Property(x => x.GiorniFerie).HasPrecision(4, 2);
        modelBuilder.Property(x => x.GiorniExFestivita).HasPrecision(4, 2);
        modelBuilder.Property(x => x.GiorniPermessi).HasPrecision(4, 2);
    }
}
