/*
 * Declares Id as the primary key explicitly, the same property EF Core conventions would pick by
 * name.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class tababicab : IEntityTypeConfiguration<Libreria.Model.tababicab>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.tababicab> modelBuilder)
    {
        modelBuilder.HasKey(z => z.Id);
    }
}
