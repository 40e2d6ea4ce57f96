/*
 * Links each ctrhotelprezzipda row to a ctrhotelstagioni and a tipipuntiaddebito parent and sets
 * two widths: Prezzo and Prezzo1 get one digit fewer than PrezzoMensile and PrezzoStagionale.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotelprezzipda: IEntityTypeConfiguration<Libreria.Model.ctrhotelprezzipda>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelprezzipda> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelstagioni).WithMany(z => z.ctrhotelprezzipda).HasForeignKey(z => z.IdCtrhotelStagioni);
modelBuilder.HasOne(z => z.tipipuntiaddebito).WithMany(z => z.ctrhotelprezzipda).HasForeignKey(z => z.IdTipiPuntiAddebito);
// Precision 5 with scale 2 caps Prezzo and Prezzo1 at 999.99.
modelBuilder.Property(x=>x.Prezzo).HasPrecision(5,2);
modelBuilder.Property(x=>x.Prezzo1).HasPrecision(5,2);
// PrezzoMensile and PrezzoStagionale take precision 6, reaching 9999.99.
modelBuilder.Property(x=>x.PrezzoMensile).HasPrecision(6,2);
modelBuilder.Property(x=>x.PrezzoStagionale).HasPrecision(6,2);
        }
}
