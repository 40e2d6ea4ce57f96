/*
 * Configuration hook with an empty body, so EF Core conventions and any model attributes determine
 * how this entity maps.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionitipologie : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionitipologie>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionitipologie> modelBuilder)
    {
     
    }
}
