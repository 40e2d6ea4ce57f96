/*
 * Maps contrattimaggiorazioni as a join of one contratti and one tipimaggiorazione, each through
 * its own foreign key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contrattimaggiorazioni : IEntityTypeConfiguration<Libreria.Model.contrattimaggiorazioni>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contrattimaggiorazioni> modelBuilder)
    {
        modelBuilder.HasOne(z => z.contratti).WithMany(z => z.contrattimaggiorazioni).HasForeignKey(z => z.IdContratto);
        modelBuilder.HasOne(z => z.tipimaggiorazione).WithMany(z => z.contrattimaggiorazioni).HasForeignKey(z => z.IdTipiMaggiorazione);

        // Valore fits up to 999.99: five digits, two of them after the point.
        modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);
    }
}
