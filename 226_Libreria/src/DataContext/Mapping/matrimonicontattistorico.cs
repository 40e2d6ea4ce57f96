/*
 * Links each matrimonicontattistorico row to its parent matrimonicontatti row through IdContatto.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimonicontattistorico : IEntityTypeConfiguration<Libreria.Model.matrimonicontattistorico> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimonicontattistorico> modelBuilder) {

// Mirrors the HasMany in the matrimonicontatti configuration, so renaming a navigation here needs
// the same change there.
modelBuilder.HasOne<Libreria.Model.matrimonicontatti>(z => z.matrimonicontatti)
.WithMany(z => z.matrimonicontattistorico)
.HasForeignKey(z => z.IdContatto);

}

}
}
