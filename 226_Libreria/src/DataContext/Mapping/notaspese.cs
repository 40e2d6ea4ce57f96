/*
 * Maps notaspese rows, links each one to agenda through IdAgenda and to clientiinterno through
 * IdClientiInterno, and sets the size of its three cost amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class notaspese : IEntityTypeConfiguration<Model.notaspese> {
    public void Configure(EntityTypeBuilder<Model.notaspese> modelBuilder) {
        modelBuilder.HasOne<Model.agenda>(z => z.agenda)
            .WithMany(z => z.notaspese)
            .HasForeignKey(z => z.IdAgenda);

        modelBuilder.HasOne<Model.clientiinterno>(z => z.clientiinterno)
            .WithMany(z => z.notaspese)
            .HasForeignKey(z => z.IdClientiInterno);

        // Precision 5 with scale 2 caps each cost at 999.99, so an amount such as 1200.00 would
        // not fit.
        modelBuilder.Property<decimal?>(x => x.Pedaggi).HasPrecision(5, 2);
        modelBuilder.Property<decimal?>(x => x.Vitto).HasPrecision(5, 2);
        modelBuilder.Property<decimal?>(x => x.Varie).HasPrecision(5, 2);
    }
}
