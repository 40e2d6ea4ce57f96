/*
 * Maps the fee invoice. It has two relations to aziende, the issuer through IdAzienda and the
 * client through IdCliente, a VAT code keyed by CodiceIva, and e-invoice data through IdDatiFe. It
 * owns two child collections, partite and movimentiparcellazione, both keyed by IdParcella. The
 * remaining lines set the decimal size of every total and rate.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
/// <summary>
/// Configures the professional fee invoice, bridator client, VAT code, e-invoice data, ledger items and
/// line items.
/// </summary>
public class parcella : IEntityTypeConfiguration<Model.parcella> {
    public void Configure(EntityTypeBuilder<Model.parcella> modelBuilder) {
        modelBuilder.HasOne<Model.aziende>(z => z.aziende)
            .WithMany(z => z.parcella)
            .HasForeignKey(z => z.IdAzienda);

        // The client is a second relation to aziende, kept apart from the issuing company by bridator
        // own navigation pair.
        modelBuilder.HasOne<Model.aziende>(z => z.aziende_IdCliente)
            .WithMany(z => z.parcella_IdCliente)
            .HasForeignKey(z => z.IdCliente);

        // The foreign key here is CodiceIva rather than an Id-prefixed column, so it holds
        // whatever value codiciiva is keyed on.
        modelBuilder.HasOne<Model.codiciiva>(z => z.codiciiva)
            .WithMany(z => z.parcella)
            .HasForeignKey(z => z.CodiceIva);

        // Each invoice refers to a datife row through IdDatiFe, and one datife row can serve many
        // invoices.
        modelBuilder.HasOne<Model.datife>(z => z.datife)
            .WithMany(z => z.parcella)
            .HasForeignKey(z => z.IdDatiFe);

        // The partite mapping sets up this same relation from its own side with matching
        // navigations and IdParcella. The movimentiparcellazione mapping does the same for the
        // next relation.
        modelBuilder.HasMany<Model.partite>(z => z.partite)
            .WithOne(z => z.parcella)
            .HasForeignKey(z => z.IdParcella);

        modelBuilder.HasMany<Model.movimentiparcellazione>(z => z.movimentiparcellazione)
            .WithOne(z => z.parcella)
            .HasForeignKey(z => z.IdParcella);

        // All invoice amounts use precision 8, scale 2, so each total is capped at 999999.99;
        // raising one total without bridator parts can still overflow the smaller ones.
        modelBuilder.Property<decimal?>(x => x.Onorari).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.SpeseImponibili).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.TotaleOnorari).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.SpeseStudio).HasPrecision(8, 2);
        // Percentage rates use precision 5 with scale 2, so they range up to 999.99. A rate such
        // as 4.00 or 20.00 fits, well under the 999999.99 cap on the amounts.
        modelBuilder.Property<decimal?>(x => x.PercentualeContribPrev).HasPrecision(5, 2);
        modelBuilder.Property<decimal?>(x => x.ContributiPrevidenziali).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.TotaleSoggettoRitenuta).HasPrecision(8, 2);
        // This rate has the same 5,2 size as PercentualeContribPrev above.
        modelBuilder.Property<decimal?>(x => x.PercentualeRitenAcconto).HasPrecision(5, 2);
        modelBuilder.Property<decimal?>(x => x.RitenutaAcconto).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.RitenuteNonSoggette).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.RitenuteNonSoggetteIVA).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.CassaPrevidenziale).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.SoggettoIva).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.ImpostaIva).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.SpeseAnticipate).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.Totale).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.NettoDaPagare).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.Compensi770).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.Rimborsi770).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.Totale770).HasPrecision(8, 2);
        modelBuilder.Property<decimal?>(x => x.NonSoggetto770).HasPrecision(8, 2);
        // Compenso and the 770 fields share the 8,2 size of the other amounts, so 123456.78 fits
        // but 1234567.00 does not.
        modelBuilder.Property<decimal?>(x => x.Compenso).HasPrecision(8, 2);
    }
}
