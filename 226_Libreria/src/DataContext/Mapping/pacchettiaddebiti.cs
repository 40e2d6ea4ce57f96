/*
 * Maps pacchettiaddebiti rows, each tied to its pacchetti, to articoli through IdServizio and to
 * reparti, and sets the size of its quantity and value.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class pacchettiaddebiti : IEntityTypeConfiguration<Model.pacchettiaddebiti> {
    public void Configure(EntityTypeBuilder<Model.pacchettiaddebiti> modelBuilder) {
        // This is the child-side view of the HasMany set in the pacchetti mapping.
        modelBuilder.HasOne<Model.pacchetti>(z => z.pacchetti)
            .WithMany(z => z.pacchettiaddebiti)
            .HasForeignKey(z => z.IdPacchetti);

        modelBuilder.HasOne<Model.articoli>(z => z.articoli)
            .WithMany(z => z.pacchettiaddebiti)
            .HasForeignKey(z => z.IdServizio);

        modelBuilder.HasOne<Model.reparti>(z => z.reparti)
            .WithMany(z => z.pacchettiaddebiti)
            .HasForeignKey(z => z.IdReparto);

        // Quantita is non-nullable with precision 6 and scale 2, so it holds up to 9999.99. Valore
        // below is nullable with precision 7 and scale 2, so it holds up to 99999.99.
        modelBuilder.Property<decimal>(x => x.Quantita).HasPrecision(6, 2);
        modelBuilder.Property<decimal?>(x => x.Valore).HasPrecision(7, 2);
    }
}
