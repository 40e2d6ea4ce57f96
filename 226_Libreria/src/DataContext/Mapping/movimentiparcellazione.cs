/*
 * Maps movimentiparcellazione rows for EF Core. Each row links to aziende through IdAzienda and
 * again through IdCliente, to articoli through IdServizio, to tecnici and to a parcella. It also
 * owns datiferighimovimenti children keyed by IdMovimentiParcellazione, and its Valore column has
 * a fixed decimal size.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
public class movimentiparcellazione : IEntityTypeConfiguration<Model.movimentiparcellazione> {
    public void Configure(EntityTypeBuilder<Model.movimentiparcellazione> modelBuilder) {
        modelBuilder.HasOne<Model.aziende>(z => z.aziende)
            .WithMany(z => z.movimentiparcellazione)
            .HasForeignKey(z => z.IdAzienda);

        modelBuilder.HasOne<Model.articoli>(z => z.articoli)
            .WithMany(z => z.movimentiparcellazione)
            .HasForeignKey(z => z.IdServizio);

        modelBuilder.HasOne<Model.tecnici>(z => z.tecnici)
            .WithMany(z => z.movimentiparcellazione)
            .HasForeignKey(z => z.IdTecnico);

        // A second relation to aziende for the client, with bridator own navigation pair so EF Core
        // does not merge it with the IdAzienda relation above.
        modelBuilder.HasOne<Model.aziende>(z => z.aziende_IdCliente)
            .WithMany(z => z.movimentiparcellazione_IdCliente)
            .HasForeignKey(z => z.IdCliente);

        // This is the same relation that the parcella mapping sets up from the invoice side, with
        // the same navigations and IdParcella, so both files describe one relation.
        modelBuilder.HasOne<Model.parcella>(z => z.parcella)
            .WithMany(z => z.movimentiparcellazione)
            .HasForeignKey(z => z.IdParcella);

        modelBuilder.HasMany<Model.datiferighimovimenti>(z => z.datiferighimovimenti)
            .WithOne(z => z.movimentiparcellazione)
            .HasForeignKey(z => z.IdMovimentiParcellazione);

        // Precision 8 with scale 2 leaves six integer digits, so 999999.99 fits and 1000000.00
        // does not.
        modelBuilder.Property<decimal?>(x => x.Valore).HasPrecision(8, 2);
    }
}
