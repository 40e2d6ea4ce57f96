/*
 * Links each ctrhoteladdebiti row to one ctrhotelstagioni, one articoli (through IdServizi) and
 * one reparti parent, and limits Valore to two decimals.
 */
using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class ctrhoteladdebiti: IEntityTypeConfiguration<Libreria.Model.ctrhoteladdebiti>
{
public void Configure(EntityTypeBuilder<Libreria.Model.ctrhoteladdebiti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelstagioni).WithMany(z => z.ctrhoteladdebiti).HasForeignKey(z => z.IdCtrHotelStagioni);
modelBuilder.HasOne(z => z.articoli).WithMany(z => z.ctrhoteladdebiti).HasForeignKey(z => z.IdServizi);
modelBuilder.HasOne(z => z.reparti).WithMany(z => z.ctrhoteladdebiti).HasForeignKey(z => z.IdReparti);
// With precision 5 and scale 2, Valore holds at most three integer digits, so 999.99 is the
// largest value.
modelBuilder.Property(x=>x.Valore).HasPrecision(5,2);
        }
}
