/*
 * Configures ctrhotel as the principal of ten one-to-many links, each dependent collection
 * pointing back through a navigation named ctrhotel. The foreign key spelling differs between
 * links (IdCtrHotel, IdCtrhotel, htlIdCtrHotel, IdListino), so each must match its model property
 * exactly. PercentualeVariazionePrezzi also gets a fixed precision.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotel: IEntityTypeConfiguration<Libreria.Model.ctrhotel>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotel> modelBuilder)
        {
            modelBuilder.HasMany(z => z.anagrafica).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrHotel);
modelBuilder.HasMany(z => z.clifor).WithOne(z => z.ctrhotel).HasForeignKey(z => z.htlIdCtrHotel);
modelBuilder.HasMany(z => z.tipologierisorse).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrHotel);
modelBuilder.HasMany(z => z.risorse).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrhotel);
// ctrhotelriferimenti declares this same link from its own side with IdCtrHotel, so the two
// configurations must stay in agreement.
modelBuilder.HasMany(z => z.ctrhotelriferimenti).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrHotel);
modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrHotel);
modelBuilder.HasMany(z => z.obvitix).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrHotel);
// ctrhotelprezzidata configures this relationship from bridator side as well, with the same IdCtrhotel
// key.
modelBuilder.HasMany(z => z.ctrhotelprezzidata).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrhotel);
modelBuilder.HasMany(z => z.ctrhotelstoricoprezzi).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdCtrhotel);
// preventiviimpegno points back through IdListino, so its ctrhotel is the row whose key equals
// IdListino.
modelBuilder.HasMany(z => z.preventiviimpegno).WithOne(z => z.ctrhotel).HasForeignKey(z => z.IdListino);
// Precision 5 with scale 2 limits the percentage to three integer digits, at most 999.99.
modelBuilder.Property(x=>x.PercentualeVariazionePrezzi).HasPrecision(5,2);
        }
}
