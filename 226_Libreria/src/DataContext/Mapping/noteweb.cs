/*
 * Maps noteweb rows as children of rapportilavoro: each note points through IdRapportoLavoro to
 * one report, and the report lists its notes in noteweb.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class noteweb : IEntityTypeConfiguration<Model.noteweb> {
    public void Configure(EntityTypeBuilder<Model.noteweb> modelBuilder) {
        modelBuilder.HasOne<Model.rapportilavoro>(z => z.rapportilavoro)
            .WithMany(z => z.noteweb)
            .HasForeignKey(z => z.IdRapportoLavoro);
    }
}
