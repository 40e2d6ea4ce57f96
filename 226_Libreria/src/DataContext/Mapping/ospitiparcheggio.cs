/*
 * Maps ospitiparcheggio rows. Each row is tied to risorse through IdRisorsa and to
 * prenotazionicomponenti through IdComponente, and both parents expose these rows in collections
 * named ospitiparcheggio.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class ospitiparcheggio : IEntityTypeConfiguration<Model.ospitiparcheggio> {
    public void Configure(EntityTypeBuilder<Model.ospitiparcheggio> modelBuilder) {
        modelBuilder.HasOne<Model.risorse>(z => z.risorse)
            .WithMany(z => z.ospitiparcheggio)
            .HasForeignKey(z => z.IdRisorsa);

        modelBuilder.HasOne<Model.prenotazionicomponenti>(z => z.prenotazionicomponenti)
            .WithMany(z => z.ospitiparcheggio)
            .HasForeignKey(z => z.IdComponente);
    }
}
