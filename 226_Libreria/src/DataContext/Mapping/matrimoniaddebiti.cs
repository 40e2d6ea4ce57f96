/*
 * Ties each matrimoniaddebiti row to one event through IdEvento and to one articoli row through
 * IdServizio, and fixes the precision of two decimal columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimoniaddebiti : IEntityTypeConfiguration<Libreria.Model.matrimoniaddebiti> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimoniaddebiti> modelBuilder) {

// The matrimonieventi configuration declares this link with the same navigations and key.
modelBuilder.HasOne<Libreria.Model.matrimonieventi>(z => z.matrimonieventi)
.WithMany(z => z.matrimoniaddebiti)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasOne<Libreria.Model.articoli>(z => z.articoli)
.WithMany(z => z.matrimoniaddebiti)
.HasForeignKey(z => z.IdServizio);

// Quantita holds up to 9999.99.
modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);

// Valore holds up to 99999.99.
modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);

}

}
}
