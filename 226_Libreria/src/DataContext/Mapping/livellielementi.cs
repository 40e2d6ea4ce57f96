/*
 * Gives each livellielementi row one livelli parent through IdLivello and one elementiretributivi
 * parent through IdElemento.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class livellielementi : IEntityTypeConfiguration<Libreria.Model.livellielementi> {

public void Configure(EntityTypeBuilder<Libreria.Model.livellielementi> modelBuilder) {

// Matches the IdLivello HasMany in the livelli configuration pair for pair, so EF Core keeps one
// relationship.
modelBuilder.HasOne<Libreria.Model.livelli>(z => z.livelli)
.WithMany(z => z.livellielementi)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasOne<Libreria.Model.elementiretributivi>(z => z.elementiretributivi)
.WithMany(z => z.livellielementi)
.HasForeignKey(z => z.IdElemento);

}

}
}
