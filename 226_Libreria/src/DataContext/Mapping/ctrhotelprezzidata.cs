/*
 * Links each ctrhotelprezzidata row to a ctrhotel, a tipologierisorse and an articoli parent, the
 * first mirroring the collection set in ctrhotel, and stores Valore with two decimals.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhotelprezzidata: IEntityTypeConfiguration<Libreria.Model.ctrhotelprezzidata>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhotelprezzidata> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.ctrhotelprezzidata).HasForeignKey(z => z.IdCtrhotel);
modelBuilder.HasOne(z => z.tipologierisorse).WithMany(z => z.ctrhotelprezzidata).HasForeignKey(z => z.IdTipologieRisorse);
// The article link uses IdArrangiamento as bridator key, not IdServizi.
modelBuilder.HasOne(z => z.articoli).WithMany(z => z.ctrhotelprezzidata).HasForeignKey(z => z.IdArrangiamento);
// Valore allows four integer digits, so 9999.99 fits but 10000.00 does not.
modelBuilder.Property(x=>x.Valore).HasPrecision(6,2);
        }
}
