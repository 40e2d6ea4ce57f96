/*
 * Links each matrimoniannotazioni row to its matrimonieventi parent through IdEvento.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimoniannotazioni : IEntityTypeConfiguration<Libreria.Model.matrimoniannotazioni> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimoniannotazioni> modelBuilder) {

// Uses the same navigations and key as the matching HasMany in the matrimonieventi configuration,
// so both calls describe one relationship.
modelBuilder.HasOne<Libreria.Model.matrimonieventi>(z => z.matrimonieventi)
.WithMany(z => z.matrimoniannotazioni)
.HasForeignKey(z => z.IdEvento);

}

}
}
