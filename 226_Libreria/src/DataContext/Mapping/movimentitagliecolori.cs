/*
 * Maps movimentitagliecolori rows under a movimentimagazzinoarticoli line. Each row points to
 * tagliecoloritb twice: once as size through IdTaglia and once as colour through IdColore.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class movimentitagliecolori : IEntityTypeConfiguration<Model.movimentitagliecolori> {
    public void Configure(EntityTypeBuilder<Model.movimentitagliecolori> modelBuilder) {
        modelBuilder.HasOne<Model.movimentimagazzinoarticoli>(z => z.movimentimagazzinoarticoli)
            .WithMany(z => z.movimentitagliecolori)
            .HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);

        // Size and colour both point at tagliecoloritb, so each needs bridator own navigation pair to
        // stay a separate relation.
        modelBuilder.HasOne<Model.tagliecoloritb>(z => z.tagliecoloritb_IdTaglia)
            .WithMany(z => z.movimentitagliecolori_IdTaglia)
            .HasForeignKey(z => z.IdTaglia);

        // Because this relation mirrors the size one, a single row can point at two different
        // tagliecoloritb entries.
        modelBuilder.HasOne<Model.tagliecoloritb>(z => z.tagliecoloritb_IdColore)
            .WithMany(z => z.movimentitagliecolori_IdColore)
            .HasForeignKey(z => z.IdColore);
    }
}
