/*
 * Attaches each ctrhotelprezzi row to a ctrhoteltipologie parent and to an articoli parent keyed
 * by IdServizi, and gives all seven price columns the same decimal precision.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotelprezzi: IEntityTypeConfiguration<Libreria.Model.ctrhotelprezzi>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelprezzi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhoteltipologie).WithMany(z => z.ctrhotelprezzi).HasForeignKey(z => z.IdCtrHotelTipologie);
modelBuilder.HasOne(z => z.articoli).WithMany(z => z.ctrhotelprezzi).HasForeignKey(z => z.IdServizi);
// Precision 6 with scale 2 caps each of these seven columns at 9999.99, one integer digit more
// than Prezzo in ctrhotelprezzipda.
modelBuilder.Property(x=>x.Prezzo1).HasPrecision(6,2);
modelBuilder.Property(x=>x.PrezzoDUS).HasPrecision(6,2);
modelBuilder.Property(x=>x.Prezzo2).HasPrecision(6,2);
modelBuilder.Property(x=>x.Prezzo3).HasPrecision(6,2);
modelBuilder.Property(x=>x.Prezzo4).HasPrecision(6,2);
modelBuilder.Property(x=>x.Prezzo5).HasPrecision(6,2);
modelBuilder.Property(x=>x.ValorePasto).HasPrecision(6,2);
        }
}
