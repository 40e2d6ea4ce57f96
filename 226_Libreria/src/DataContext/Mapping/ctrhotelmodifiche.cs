/*
 * Gives each ctrhotelmodifiche row two parents, a ctrhotelriferimenti row and a tipologierisorse
 * row, each of which keeps a ctrhotelmodifiche collection.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotelmodifiche: IEntityTypeConfiguration<Libreria.Model.ctrhotelmodifiche>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelmodifiche> modelBuilder)
        {
            // ctrhotelriferimenti configures this same link from the parent side with
            // IdCtrhotelRiferimenti, so both must use that key.
            modelBuilder.HasOne(z => z.ctrhotelriferimenti).WithMany(z => z.ctrhotelmodifiche).HasForeignKey(z => z.IdCtrhotelRiferimenti);
modelBuilder.HasOne(z => z.tipologierisorse).WithMany(z => z.ctrhotelmodifiche).HasForeignKey(z => z.IdTipologieRisorse);
        }
}
