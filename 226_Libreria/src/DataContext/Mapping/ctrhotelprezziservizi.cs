/*
 * Connects each ctrhotelprezziservizi row to a ctrhotelstagioni row through IdCtrhotelStagioni and
 * to an articoli row through IdServizi, and fixes the precision of Prezzo.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotelprezziservizi: IEntityTypeConfiguration<Libreria.Model.ctrhotelprezziservizi>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelprezziservizi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelstagioni).WithMany(z => z.ctrhotelprezziservizi).HasForeignKey(z => z.IdCtrhotelStagioni);
modelBuilder.HasOne(z => z.articoli).WithMany(z => z.ctrhotelprezziservizi).HasForeignKey(z => z.IdServizi);
// Six digits with two after the point let Prezzo reach 9999.99.
modelBuilder.Property(x=>x.Prezzo).HasPrecision(6,2);
        }
}
