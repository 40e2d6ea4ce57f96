/*
 * Maps pacchetti, links each one to aziende through IdAziende and gives it a collection of
 * pacchettiaddebiti.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class pacchetti : IEntityTypeConfiguration<Model.pacchetti> {
    public void Configure(EntityTypeBuilder<Model.pacchetti> modelBuilder) {
        modelBuilder.HasOne<Model.aziende>(z => z.aziende)
            .WithMany(z => z.pacchetti)
            .HasForeignKey(z => z.IdAziende);

        // The pacchettiaddebiti mapping sets up this same relation from the child side, using
        // matching navigations and IdPacchetti.
        modelBuilder.HasMany<Model.pacchettiaddebiti>(z => z.pacchettiaddebiti)
            .WithOne(z => z.pacchetti)
            .HasForeignKey(z => z.IdPacchetti);
    }
}
