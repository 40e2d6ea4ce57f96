/*
 * Links each row to one strutturericettive by IdStrutturaRicettiva. The strutturericettive mapping
 * declares the same relationship from its side, so the navigations and key must match there.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class struttureperioditassa : IEntityTypeConfiguration<Libreria.Model.struttureperioditassa>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.struttureperioditassa> modelBuilder)
    {
        modelBuilder
           .HasOne(z => z.strutturericettive)
           .WithMany(z => z.struttureperioditassa)
           .HasForeignKey(z => z.IdStrutturaRicettiva);
    }
}
