/*
 * Registers an EF Core configuration that adds no settings, so conventions and any model
 * attributes alone decide how this entity maps.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionipasti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionipasti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionipasti> modelBuilder)
    {
    }
}
