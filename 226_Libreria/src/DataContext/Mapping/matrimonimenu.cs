/*
 * Links each matrimonimenu row to its event through IdEvento and to an articoli row through
 * IdMenu.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimonimenu : IEntityTypeConfiguration<Libreria.Model.matrimonimenu> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimonimenu> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.matrimonieventi>(z => z.matrimonieventi)
.WithMany(z => z.matrimonimenu)
.HasForeignKey(z => z.IdEvento);

// The articoli link is keyed by IdMenu, while matrimoniaddebiti reaches articoli through
// IdServizio with its own collection.
modelBuilder.HasOne<Libreria.Model.articoli>(z => z.articoli)
.WithMany(z => z.matrimonimenu)
.HasForeignKey(z => z.IdMenu);

}

}
}
