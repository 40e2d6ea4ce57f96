/*
 * Ties each ctrhoteldate row to a single ctrhotelstagioni parent through IdCtrHotelStagioni, the
 * parent holding the ctrhoteldate collection; nothing else is configured here.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhoteldate: IEntityTypeConfiguration<Libreria.Model.ctrhoteldate>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhoteldate> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelstagioni).WithMany(z => z.ctrhoteldate).HasForeignKey(z => z.IdCtrHotelStagioni);
        }
}
