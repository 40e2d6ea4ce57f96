/*
 * Makes each row a child of one strutturericettive. The key is IdStruttura, not
 * IdStrutturaRicettiva, and it must match the HasMany declared in the strutturericettive mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class strutturericettiveinterfacciamenti : IEntityTypeConfiguration<Libreria.Model.strutturericettiveinterfacciamenti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.strutturericettiveinterfacciamenti> modelBuilder)
    {
        modelBuilder
           .HasOne(z => z.strutturericettive)
           .WithMany(z => z.strutturericettiveinterfacciamenti)
           .HasForeignKey(z => z.IdStruttura);
    }
}
