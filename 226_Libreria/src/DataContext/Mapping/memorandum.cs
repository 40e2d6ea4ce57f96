/*
 * Gives each memorandum a tecnici owner through IdTecnico and an anagrafica row through
 * IdAnagrafica. It is the parent of memorandumdestinatari, memorandumletture and
 * memorandumnotaspese rows, each holding IdMemorandum.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class memorandum : IEntityTypeConfiguration<Libreria.Model.memorandum> {

public void Configure(EntityTypeBuilder<Libreria.Model.memorandum> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.tecnici>(z => z.tecnici)
.WithMany(z => z.memorandum)
.HasForeignKey(z => z.IdTecnico);

modelBuilder.HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
.WithMany(z => z.memorandum)
.HasForeignKey(z => z.IdAnagrafica);

// The three child links share the IdMemorandum property name but target different tables, so EF
// Core builds a separate relationship for each.
modelBuilder.HasMany<Libreria.Model.memorandumdestinatari>(z => z.memorandumdestinatari)
.WithOne(z => z.memorandum)
.HasForeignKey(z => z.IdMemorandum);

modelBuilder.HasMany<Libreria.Model.memorandumletture>(z => z.memorandumletture)
.WithOne(z => z.memorandum)
.HasForeignKey(z => z.IdMemorandum);

modelBuilder.HasMany<Libreria.Model.memorandumnotaspese>(z => z.memorandumnotaspese)
.WithOne(z => z.memorandum)
.HasForeignKey(z => z.IdMemorandum);

}

}
}
