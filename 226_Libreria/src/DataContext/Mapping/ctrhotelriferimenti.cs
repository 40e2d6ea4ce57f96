/*
 * Places ctrhotelriferimenti between ctrhotel and its own children, setting one parent link and
 * two child collections, each keyed on the child side.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// A contract reference belongs to one contract and owns bridator seasons and changes.
/// </summary>
public class ctrhotelriferimenti: IEntityTypeConfiguration<Libreria.Model.ctrhotelriferimenti>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelriferimenti> modelBuilder)
        {
            // Same relationship as the ctrhotelriferimenti collection configured in ctrhotel, with
            // the same IdCtrHotel key.
            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.ctrhotelriferimenti).HasForeignKey(z => z.IdCtrHotel);
modelBuilder.HasMany(z => z.ctrhotelstagioni).WithOne(z => z.ctrhotelriferimenti).HasForeignKey(z => z.IdCtrHotelRiferimenti);
// Also declared from the child side in ctrhotelmodifiche; both use IdCtrhotelRiferimenti, spelled
// differently from IdCtrHotelRiferimenti above.
modelBuilder.HasMany(z => z.ctrhotelmodifiche).WithOne(z => z.ctrhotelriferimenti).HasForeignKey(z => z.IdCtrhotelRiferimenti);
        }
}
