/*
 * Sets Abi as the primary key. The name is neither Id nor tababiId, so EF Core conventions would
 * not find it on their own.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class tababi : IEntityTypeConfiguration<Libreria.Model.tababi>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.tababi> modelBuilder)
    {
        modelBuilder.HasKey(z => z.Abi);
    }
}
