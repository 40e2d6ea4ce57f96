/*
 * Connects each matrimonicontatti row to a strutturericettive row, two anagrafica rows, a canali
 * row, an event and a risorse row, and makes it the parent of its matrimonicontattistorico rows.
 * Every link names its own foreign key, and several are also declared from the other end with
 * matching navigations.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimonicontatti : IEntityTypeConfiguration<Libreria.Model.matrimonicontatti> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimonicontatti> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.strutturericettive>(z => z.strutturericettive)
.WithMany(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdStruttura);

// The first anagrafica link takes the plain navigation names; the IdAnagrafica2 link below must
// keep its suffixed pair.
modelBuilder.HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
.WithMany(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdAnagrafica1);

// A second link to anagrafica needs bridator own pair of navigations. Reusing the first pair would make
// EF Core merge it with the IdAnagrafica1 link.
modelBuilder.HasOne<Libreria.Model.anagrafica>(z => z.anagrafica_IdAnagrafica2)
.WithMany(z => z.matrimonicontatti_IdAnagrafica2)
.HasForeignKey(z => z.IdAnagrafica2);

modelBuilder.HasOne<Libreria.Model.canali>(z => z.canali)
.WithMany(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdCanale);

// Also declared from the matrimonieventi side; navigations and IdEvento must stay identical there.
modelBuilder.HasOne<Libreria.Model.matrimonieventi>(z => z.matrimonieventi)
.WithMany(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdEvento);

// The navigation is named risorse, but its foreign key column is IdSala.
modelBuilder.HasOne<Libreria.Model.risorse>(z => z.risorse)
.WithMany(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdSala);

// Declared again in the matrimonicontattistorico configuration with the same pair and IdContatto,
// which EF Core folds into one relationship.
modelBuilder.HasMany<Libreria.Model.matrimonicontattistorico>(z => z.matrimonicontattistorico)
.WithOne(z => z.matrimonicontatti)
.HasForeignKey(z => z.IdContatto);

}

}
}
