/*
 * Maps cedolininumerazioni rows for Entity Framework Core, linking each to one
 * rapportilavorovarianti record and one cedolinitipi record through their Id keys.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// The Model prefix is needed because this class has the same simple name as the entity it
/// configures.
/// </summary>
public class cedolininumerazioni : IEntityTypeConfiguration<Model.cedolininumerazioni>
{
    public void Configure(EntityTypeBuilder<Model.cedolininumerazioni> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.rapportilavorovarianti)
            .WithMany(z => z.cedolininumerazioni)
            .HasForeignKey(z => z.IdRapportiLavoroVarianti);

        modelBuilder.HasOne(z => z.cedolinitipi)
            .WithMany(z => z.cedolininumerazioni)
            .HasForeignKey(z => z.IdCedoliniTipi);
        
    }
}
