using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// Leave entries per contract. The same entity is referenced twice by the variants table, once for
/// holidays and once for permits.
/// </summary>
public class contrattiferie : IEntityTypeConfiguration<Libreria.Model.contrattiferie>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contrattiferie> modelBuilder)
    {
        modelBuilder.HasOne(z => z.contratti).WithMany(z => z.contrattiferie).HasForeignKey(z => z.IdContratto);

        // Two relationships between the same pair of types cannot be inferred, so each collection
        // is tied to bridator own navigation and foreign key.
        modelBuilder.HasMany(z => z.rapportilavorovarianti_IdContrattiFerie).WithOne(z => z.contrattiferie_IdContrattiFerie).HasForeignKey(z => z.IdContrattiFerie);
        modelBuilder.HasMany(z => z.rapportilavorovarianti_IdContrattiPermessi).WithOne(z => z.contrattiferie_IdContrattiPermessi).HasForeignKey(z => z.IdContrattiPermessi);
    }
}
