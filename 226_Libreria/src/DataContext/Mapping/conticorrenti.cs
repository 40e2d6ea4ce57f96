/*
 * Maps conticorrenti: each row belongs to one anagrafica and is referenced by distintaeffetti.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class conticorrenti : IEntityTypeConfiguration<Libreria.Model.conticorrenti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.conticorrenti> modelBuilder)
    {
        modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.conticorrenti).HasForeignKey(z => z.IdAnagrafica);

        // distintaeffetti points here through BancaPresentazione, unlike the Id-prefixed keys of
        // the other links.
        modelBuilder.HasMany(z => z.distintaeffetti).WithOne(z => z.conticorrenti).HasForeignKey(z => z.BancaPresentazione);

        // Precision 8 with scale 2 gives a largest value of 999999.99.
        modelBuilder.Property(x => x.ImportoCastelletto).HasPrecision(8, 2);
    }
}
