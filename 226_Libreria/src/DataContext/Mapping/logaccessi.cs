/*
 * Links each logaccessi row to one programmi row through IdProgramma, listed on the programmi side
 * as its logaccessi collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class logaccessi : IEntityTypeConfiguration<Libreria.Model.logaccessi> {

public void Configure(EntityTypeBuilder<Libreria.Model.logaccessi> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.programmi>(z => z.programmi)
.WithMany(z => z.logaccessi)
.HasForeignKey(z => z.IdProgramma);

}

}
}
