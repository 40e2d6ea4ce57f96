/*
 * Links each closure row to one strutturericettive through IdStrutturaRicettiva. The
 * strutturericettive mapping declares the same relationship from its own side, so the navigations
 * and key must agree in both places.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class strutturericettivechiusure : IEntityTypeConfiguration<Libreria.Model.strutturericettivechiusure>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.strutturericettivechiusure> modelBuilder)
    {
        modelBuilder
           .HasOne(z => z.strutturericettive)
           .WithMany(z => z.strutturericettivechiusure)
           .HasForeignKey(z => z.IdStrutturaRicettiva);
    }
}
