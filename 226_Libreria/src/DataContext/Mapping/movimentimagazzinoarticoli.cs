/*
 * Configures with the EF Core fluent API how a stock movement line maps to the database, all
 * inside one Configure call on the builder that EF Core supplies. The code runs in three steps:
 * first ten many-to-one links to header, document, item, unit, depot, VAT code, ledger account,
 * notes and technician rows; then five one-to-many links to child rows keyed by the line; then
 * decimal precision and scale for its quantities, prices, discounts and totals.
 */
using System.Xml.Serialization;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

#region LINQ
namespace Libreria.DataContext.Mapping
    {
    /// <summary>
    /// Maps a stock movement line to bridator header, document, item, unit, depot, VAT code, ledger
    /// account, notes and signing technician, and owns the child sets that point back to it through
    /// IdMovimentiMagazzinoArticoli.
    /// </summary>
    public class movimentimagazzinoarticoli : IEntityTypeConfiguration<Model.movimentimagazzinoarticoli>
        {
        /// <summary>
        /// Each HasOne…WithMany call names the navigation on both ends, so EF Core pairs them into
        /// one relationship instead of inferring two. HasForeignKey without HasPrincipalKey binds
        /// the given property to the principal's primary key, so each key property here must have a
        /// type compatible with that key.
        /// </summary>
        public void Configure(EntityTypeBuilder<Model.movimentimagazzinoarticoli> modelBuilder)
            {
            // The header key here is the singular IdMovimentoMagazzino, while the accounting-entry
            // and VAT mappings use the plural IdMovimentiMagazzino; each name must match its own
            // model property.
            modelBuilder.HasOne(z => z.movimentimagazzino).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdMovimentoMagazzino);
            modelBuilder.HasOne(z => z.documentimagazzino).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdDocumentoMagazzino);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdUnitaMisura);
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdDeposito);
            // The VAT link uses CodiceIva, not an Id-named column, as its foreign key, but it
            // still resolves to the VAT table's primary key.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdSottoconto);
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdAnnotazioni);
            // The item is referenced twice, so the second link names bridator own inverse collection;
            // without it EF Core could not tell which foreign key pairs with which collection.
            modelBuilder.HasOne(z => z.articoli_IdArticoloSian).WithMany(z => z.movimentimagazzinoarticoli_IdArticoloSian).HasForeignKey(z => z.IdArticoloSian);
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdTecnicoFirma);
            // From here the line is the principal. The movimentimagazzinodistinta and
            // movimentimagazzinoesistenza mappings declare two of these links again from the
            // dependent side, so a navigation or key renamed in one place must also be renamed in
            // the other.
            modelBuilder.HasMany(z => z.movimentitagliecolori).WithOne(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            modelBuilder.HasMany(z => z.movimentazionearticoli).WithOne(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            modelBuilder.HasMany(z => z.datiferighimovimenti).WithOne(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            // This foreign key is spelled Idmovimentimagazzinoarticoli, unlike bridator siblings, and
            // must match the property name in the stock-level mapping.
            modelBuilder.HasMany(z => z.movimentimagazzinoesistenza).WithOne(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.Idmovimentimagazzinoarticoli);
            modelBuilder.HasMany(z => z.movimentimagazzinodistinta).WithOne(z => z.movimentimagazzinoarticoli).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            // HasPrecision(p, s) allows p digits in all, with s after the point. So (9, 4) holds
            // at most 99999.9999, and a larger coefficient does not fit the column.
            modelBuilder.Property(x => x.CoefficienteCaricoScarico).HasPrecision(9, 4);
            // Quantities use (12, 5), up to 9999999.99999, the same scale as the stock-level
            // Esistenza column.
            modelBuilder.Property(x => x.QuantitaImputata).HasPrecision(12, 5);
            // The three measure quantities, like ScontoImporto further down, take (6, 2), so at
            // most 9999.99.
            modelBuilder.Property(x => x.QuantitaMisura01).HasPrecision(6, 2);
            modelBuilder.Property(x => x.QuantitaMisura02).HasPrecision(6, 2);
            modelBuilder.Property(x => x.QuantitaMisura03).HasPrecision(6, 2);
            // Unit prices keep six decimals with (14, 6), up to 99999999.999999, while the totals
            // below round to two decimals.
            modelBuilder.Property(x => x.PrezzoUnitarioImputato).HasPrecision(14, 6);
            // The three Sconto values at (4, 2) top out at 99.99, so 100.00 does not fit.
            modelBuilder.Property(x => x.Sconto01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto02).HasPrecision(4, 2);
            modelBuilder.Property(x => x.Sconto03).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ScontoImporto).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Quantita).HasPrecision(12, 5);
            modelBuilder.Property(x => x.PrezzoUnitario).HasPrecision(14, 6);
            modelBuilder.Property(x => x.PrezzoUnitarioIvato).HasPrecision(14, 6);
            // Taxable amount, tax and grand total all share (10, 2), up to 99999999.99, so two
            // parts that are each near that limit would sum past what Totale can hold.
            modelBuilder.Property(x => x.TotaleImponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.TotaleImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.Totale).HasPrecision(10, 2);
            // These four values share (4, 2), each capped at 99.99.
            modelBuilder.Property(x => x.utifCapacita).HasPrecision(4, 2);
            modelBuilder.Property(x => x.utifGrado01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.utifGrado02).HasPrecision(4, 2);
            // (14, 5) leaves nine integer digits, up to 999999999.99999, matching the nine integer
            // digits of utifValoreAccise at (11, 2).
            modelBuilder.Property(x => x.utifLitriAnidri).HasPrecision(14, 5);
            modelBuilder.Property(x => x.utifLitriIdrati).HasPrecision(14, 5);
            modelBuilder.Property(x => x.utifValoreUnitarioAccise).HasPrecision(14, 5);
            modelBuilder.Property(x => x.utifValoreAccise).HasPrecision(11, 2);
            // (13, 3) allows up to 9999999999.999.
            modelBuilder.Property(x => x.sianQuantitaPerditeCali).HasPrecision(13, 3);
            modelBuilder.Property(x => x.sianCapacitaConfezione).HasPrecision(13, 3);
            // Packaging-levy values mirror the line quantity and totals, but the unit price uses
            // (12, 6) rather than (14, 6), so bridator ceiling is 999999.999999.
            modelBuilder.Property(x => x.QuantitaConai).HasPrecision(12, 5);
            modelBuilder.Property(x => x.PrezzoUnitarioConai).HasPrecision(12, 6);
            modelBuilder.Property(x => x.TotaleImponibileConai).HasPrecision(10, 2);
            modelBuilder.Property(x => x.TotaleImpostaConai).HasPrecision(10, 2);
            modelBuilder.Property(x => x.TotaleConai).HasPrecision(10, 2);
            // (15, 5) spans ten integer digits and five decimals, up to 9999999999.99999.
            modelBuilder.Property(x => x.FERiferimentoNumero).HasPrecision(15, 5);
            }
        }
    }
#endregion
