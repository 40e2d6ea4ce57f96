using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
/// <summary>
/// Configures open ledger items, each of which may come from a store movement, a journal entry, a
/// fee invoice or a condominium movement, and owns bridator due dates and agent commissions.
/// </summary>
public class partite : IEntityTypeConfiguration<Model.partite> {
    public void Configure(EntityTypeBuilder<Model.partite> modelBuilder) {
        modelBuilder.HasOne<Model.aziendeattivita>(z => z.aziendeattivita)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdAziendaAttivita);

        modelBuilder.HasOne<Model.clifor>(z => z.clifor)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdClifor);

        modelBuilder.HasOne<Model.cassa>(z => z.cassa)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdCassa);

        // The key property is spelled IdMovimentimagazzino, lower-case after Movimenti, and must
        // match the model property exactly.
        modelBuilder.HasOne<Model.movimentimagazzino>(z => z.movimentimagazzino)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdMovimentimagazzino);

        modelBuilder.HasOne<Model.primanota>(z => z.primanota)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdPrimaNota);

        modelBuilder.HasOne<Model.parcella>(z => z.parcella)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdParcella);

        modelBuilder.HasOne<Model.condominimovimenti>(z => z.condominimovimenti)
            .WithMany(z => z.partite)
            .HasForeignKey(z => z.IdCondominimovimenti);

        // Due dates are keyed by IdPartite while commissions use IdPartita; each must match the
        // property on bridator own child type.
        modelBuilder.HasMany<Model.partitescadenze>(z => z.partitescadenze)
            .WithOne(z => z.partite)
            .HasForeignKey(z => z.IdPartite);

        modelBuilder.HasMany<Model.provvigionifatturaagente>(z => z.provvigionifatturaagente)
            .WithOne(z => z.partite)
            .HasForeignKey(z => z.IdPartita);

        // The amount is required and the cash discount optional; both are limited to 99999999.99.
        modelBuilder.Property<decimal>(x => x.Importo).HasPrecision(10, 2);
        modelBuilder.Property<decimal?>(x => x.ScontoCassa).HasPrecision(10, 2);
    }
}
