/*
 * Links each row to one strutturericettive through IdStrutturaRicettiva. This is the reverse side
 * of the struttureesenzionitassa collection declared in the strutturericettive mapping, so both
 * declarations must name the same navigations and key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class struttureesenzionitassa : IEntityTypeConfiguration<Libreria.Model.struttureesenzionitassa>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.struttureesenzionitassa> modelBuilder)
    {
        modelBuilder
           .HasOne(z => z.strutturericettive)
           .WithMany(z => z.struttureesenzionitassa)
           .HasForeignKey(z => z.IdStrutturaRicettiva);
    }
}
