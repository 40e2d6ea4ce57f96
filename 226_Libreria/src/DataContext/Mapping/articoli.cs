/*
 * Maps the articoli entity for Entity Framework Core: its single Configure method describes every
 * relationship the table has and the decimal precision of its numeric columns, and it reads or
 * writes no data. The first block of calls sets the links where an article points to a lookup or
 * master row, several of them back to articoli itself. The second block sets the collections of
 * dependent rows that point to an article. The last block fixes precision and scale. The resulting
 * model decides how EF Core joins these tables, which navigations it fills, and which column types
 * and foreign keys it expects in the database.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Text.Json;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Mapping Articoli
    /// </summary>
    public class articoli: IEntityTypeConfiguration<Libreria.Model.articoli>
    {
        //Metodo che permette la modifica delle entità (tabelle ) su DB
        public void Configure(EntityTypeBuilder<Libreria.Model.articoli> modelBuilder)
        {
            // Several targets (clifor, categoriasconto, schedecontabili, tagliecoloritb,
            // unitamisure, articoli) are reached through more than one foreign key. Each pair
            // therefore names bridator inverse collection explicitly, because EF Core cannot pair
            // navigations to the same type by convention. Dropping the WithMany argument makes the
            // mapping ambiguous or creates unwanted relationships.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.articoli).HasForeignKey(z => z.IdAziende);
            // Whether each of these links is required follows the foreign key property's type. A
            // non-nullable key makes EF Core treat the principal as required, with cascade delete
            // by convention, while a nullable key makes it optional.
            modelBuilder.HasOne(z => z.produttori).WithMany(z => z.articoli).HasForeignKey(z => z.IdProduttore);
            modelBuilder.HasOne(z => z.gruppimerce).WithMany(z => z.articoli).HasForeignKey(z => z.IdGruppoMerce);
            modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.articoli).HasForeignKey(z => z.IdUnitaMisura);
            // CodiceIva does not follow the navigation-plus-key naming pattern, so this explicit
            // HasForeignKey is what binds the VAT code navigation to that column rather than to a
            // key EF Core would infer on its own.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.articoli).HasForeignKey(z => z.CodiceIva);
            // This is a self-reference, where both ends are articoli. The same pair of navigations
            // and the same key are declared again from the collection side below, and the two
            // declarations must stay identical so that EF Core merges them into one relationship.
            modelBuilder.HasOne(z => z.articoli_IdCodiceArticoloVuoto).WithMany(z => z.articoli_IdCodiceArticoloVuotos).HasForeignKey(z => z.IdCodiceArticoloVuoto);
            // The plain clifor and articoli pair is used only for the habitual supplier key, so
            // any other key to clifor needs its own named pair.
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.articoli).HasForeignKey(z => z.IdFornitoreAbituale);
            // This is a second link to clifor, kept apart from IdFornitoreAbituale by bridator own
            // collection on the supplier side.
            modelBuilder.HasOne(z => z.clifor_IdFornitoreArt74).WithMany(z => z.articoli_IdFornitoreArt74).HasForeignKey(z => z.IdFornitoreArt74);
            // The sales and purchase discount categories point to the same table, so each needs
            // bridator own inverse collection.
            modelBuilder.HasOne(z => z.categoriasconto_IdCategoriaScontoVendita).WithMany(z => z.articoli_IdCategoriaScontoVendita).HasForeignKey(z => z.IdCategoriaScontoVendita);
            // This is the purchase side of the discount-category pair. It must not reuse the
            // articoli_IdCategoriaScontoVendita collection, or the two keys would collapse into
            // one relationship.
            modelBuilder.HasOne(z => z.categoriasconto_IdCategoriaScontoAcquisti).WithMany(z => z.articoli_IdCategoriaScontoAcquisti).HasForeignKey(z => z.IdCategoriaScontoAcquisti);
            // IdCategoriaProvvigionale is bound by name here because it does not match the
            // navigation name.
            modelBuilder.HasOne(z => z.categoriaprovvigioni).WithMany(z => z.articoli).HasForeignKey(z => z.IdCategoriaProvvigionale);
            // The sales and purchase subaccounts both target schedecontabili, and each uses its
            // own inverse collection so that each key stays a separate relationship.
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoVendita).WithMany(z => z.articoli_IdSottocontoVendita).HasForeignKey(z => z.IdSottocontoVendita);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoAcquisti).WithMany(z => z.articoli_IdSottocontoAcquisti).HasForeignKey(z => z.IdSottocontoAcquisti);
            // This is another self-reference, and it is mirrored by the
            // articoli_IdArticoloFatturaDifferitas collection declared further down.
            modelBuilder.HasOne(z => z.articoli_IdArticoloFatturaDifferita).WithMany(z => z.articoli_IdArticoloFatturaDifferitas).HasForeignKey(z => z.IdArticoloFatturaDifferita);
            // IdDepositoPreferenziale links an article to a single deposito row, and deposito sees
            // these articles through its articoli collection.
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.articoli).HasForeignKey(z => z.IdDepositoPreferenziale);
            // Six keys, tcIdColore through tcIdStagione, point to tagliecoloritb. Each has a
            // suffixed navigation and a matching suffixed collection, so that tagliecoloritb can
            // tell which key an article was reached through.
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdColore).WithMany(z => z.articoli_tcIdColore).HasForeignKey(z => z.tcIdColore);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdTessuto).WithMany(z => z.articoli_tcIdTessuto).HasForeignKey(z => z.tcIdTessuto);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdSettore).WithMany(z => z.articoli_tcIdSettore).HasForeignKey(z => z.tcIdSettore);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdMotivo).WithMany(z => z.articoli_tcIdMotivo).HasForeignKey(z => z.tcIdMotivo);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdCollezione).WithMany(z => z.articoli_tcIdCollezione).HasForeignKey(z => z.tcIdCollezione);
            modelBuilder.HasOne(z => z.tagliecoloritb_tcIdStagione).WithMany(z => z.articoli_tcIdStagione).HasForeignKey(z => z.tcIdStagione);
            // The foreign key AreaGeografica has no Id-style name, so without this call EF Core
            // would not link it to zone.
            modelBuilder.HasOne(z => z.zone).WithMany(z => z.articoli).HasForeignKey(z => z.AreaGeografica);
            // This is a self-reference through htlIdArticoloScarico, configured again from the
            // collection side below.
            modelBuilder.HasOne(z => z.articoli_htlIdArticoloScarico).WithMany(z => z.articoli_htlIdArticoloScaricos).HasForeignKey(z => z.htlIdArticoloScarico);
            // This is a second unit of measure beside IdUnitaMisura, with bridator own collection on
            // unitamisure.
            modelBuilder.HasOne(z => z.unitamisure_htlIdUnitaMisura).WithMany(z => z.articoli_htlIdUnitaMisura).HasForeignKey(z => z.htlIdUnitaMisura);
            // IdRisorsa links the article to risorse, whose articoli collection lists the articles
            // that point to it.
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.articoli).HasForeignKey(z => z.IdRisorsa);
            // This is a self-reference through IdArticoloSian. The movimentimagazzinoarticoli
            // entity has a navigation with the same name, but it is a separate relationship on
            // another type.
            modelBuilder.HasOne(z => z.articoli_IdArticoloSian).WithMany(z => z.articoli_IdArticoloSians).HasForeignKey(z => z.IdArticoloSian);
            // From here on articoli is the principal. Each call names the collection on this side,
            // the reference back on the dependent, and the dependent's key column, for example
            // IdArrangiamento on anagrafica.
            modelBuilder.HasMany(z => z.anagrafica).WithOne(z => z.articoli).HasForeignKey(z => z.IdArrangiamento);
            // Together with the next three calls, this is the collection side of the
            // self-references set above. The key and navigation names must match those earlier
            // calls exactly.
            modelBuilder.HasMany(z => z.articoli_htlIdArticoloScaricos).WithOne(z => z.articoli_htlIdArticoloScarico).HasForeignKey(z => z.htlIdArticoloScarico);
            modelBuilder.HasMany(z => z.articoli_IdCodiceArticoloVuotos).WithOne(z => z.articoli_IdCodiceArticoloVuoto).HasForeignKey(z => z.IdCodiceArticoloVuoto);
            modelBuilder.HasMany(z => z.articoli_IdArticoloFatturaDifferitas).WithOne(z => z.articoli_IdArticoloFatturaDifferita).HasForeignKey(z => z.IdArticoloFatturaDifferita);
            modelBuilder.HasMany(z => z.articoli_IdArticoloSians).WithOne(z => z.articoli_IdArticoloSian).HasForeignKey(z => z.IdArticoloSian);
            // prodottiinterno points to articoli twice, through IdArticoli and
            // IdArticoliFatturazione, and each key keeps its own collection.
            modelBuilder.HasMany(z => z.prodottiinterno).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticoli);
            modelBuilder.HasMany(z => z.prodottiinterno_IdArticoliFatturazione).WithOne(z => z.articoli_IdArticoliFatturazione).HasForeignKey(z => z.IdArticoliFatturazione);
            // IdArticolo on dafatturare ties each pending item to one article.
            modelBuilder.HasMany(z => z.dafatturare).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // commesse references the article through IdProdotto, so the key name differs from the
            // collection name.
            modelBuilder.HasMany(z => z.commesse).WithOne(z => z.articoli).HasForeignKey(z => z.IdProdotto);
            modelBuilder.HasMany(z => z.agentiprovvigioni).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticoli);
            // This is the article side of articolisostitutivi. The substitute side uses the key
            // IdSostitutivo in the next call.
            modelBuilder.HasMany(z => z.articolisostitutivi).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // articolisostitutivi points to articoli twice, once for the article and once for bridator
            // substitute. The two collections keep the keys apart.
            modelBuilder.HasMany(z => z.articolisostitutivi_IdSostitutivo).WithOne(z => z.articoli_IdSostitutivo).HasForeignKey(z => z.IdSostitutivo);
            // Barcodes, customer and supplier links, units, sizes and deposits of an article all
            // use the key IdArticolo on their own table.
            modelBuilder.HasMany(z => z.articolibarcode).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.articoliclifor).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // Bill-of-materials rows link to articoli twice: IdArticoloFiglio for the component
            // and IdArticolo for the parent. Swapping the two collections would invert the
            // structure.
            modelBuilder.HasMany(z => z.articolidistintabase_IdArticoloFiglio).WithOne(z => z.articoli_IdArticoloFiglio).HasForeignKey(z => z.IdArticoloFiglio);
            modelBuilder.HasMany(z => z.articolidistintabase).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.articoliunitamisure).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.articolitaglie).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.articolideposito).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.prezzinettiarticoli).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.promozioniarticoli).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // tipologierisorse uses IdServizi as its key, and the same column name recurs on
            // several of the following dependents.
            modelBuilder.HasMany(z => z.tipologierisorse).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasMany(z => z.servizireparti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasMany(z => z.serviziquote).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            // movimentimagazzinoarticoli carries two keys to articoli, IdArticolo and
            // IdArticoloSian, each with its own navigation pair.
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli_IdArticoloSian).WithOne(z => z.articoli_IdArticoloSian).HasForeignKey(z => z.IdArticoloSian);
            modelBuilder.HasMany(z => z.ctrhotelprezzi).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasMany(z => z.ctrhoteladdebiti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            // obvitix references the article through IdArrangiamentoDefault.
            modelBuilder.HasMany(z => z.obvitix).WithOne(z => z.articoli).HasForeignKey(z => z.IdArrangiamentoDefault);
            modelBuilder.HasMany(z => z.prenotazioniaddebiti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasMany(z => z.cassadettaglio).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasMany(z => z.stampantiruoli).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // movimentiparcellazione references the article through IdServizio.
            modelBuilder.HasMany(z => z.movimentiparcellazione).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            // dgparcellazione holds six different service keys to articoli, and each maps to bridator
            // own navigation on both sides.
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioCompenso).WithOne(z => z.articoli_IdServizioCompenso).HasForeignKey(z => z.IdServizioCompenso);
            // The remaining dgparcellazione keys follow the same suffix scheme, so each navigation
            // name carries the exact key column it maps.
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioMovimentiContabili).WithOne(z => z.articoli_IdServizioMovimentiContabili).HasForeignKey(z => z.IdServizioMovimentiContabili);
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioMovimentiIVA).WithOne(z => z.articoli_IdServizioMovimentiIVA).HasForeignKey(z => z.IdServizioMovimentiIVA);
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioCedoliniPaga).WithOne(z => z.articoli_IdServizioCedoliniPaga).HasForeignKey(z => z.IdServizioCedoliniPaga);
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioDeleghe).WithOne(z => z.articoli_IdServizioDeleghe).HasForeignKey(z => z.IdServizioDeleghe);
            modelBuilder.HasMany(z => z.dgparcellazione_IdServizioFattura).WithOne(z => z.articoli_IdServizioFattura).HasForeignKey(z => z.IdServizioFattura);
            // dgristo has three charge codes pointing to articoli, and each keeps bridator own
            // collection here.
            modelBuilder.HasMany(z => z.dgristo_CodiceAddebitoCoperto).WithOne(z => z.articoli_CodiceAddebitoCoperto).HasForeignKey(z => z.CodiceAddebitoCoperto);
            modelBuilder.HasMany(z => z.dgristo_CodiceAddebitoServizio).WithOne(z => z.articoli_CodiceAddebitoServizio).HasForeignKey(z => z.CodiceAddebitoServizio);
            modelBuilder.HasMany(z => z.dgristo_CodiceAddebito).WithOne(z => z.articoli_CodiceAddebito).HasForeignKey(z => z.CodiceAddebito);
            // traduzioni hangs off the article through IdArticoli.
            modelBuilder.HasMany(z => z.traduzioni).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticoli);
            modelBuilder.HasMany(z => z.budgethotel).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // raccordihotelmovimenti links to articoli twice, through IdArticolo and
            // IdArticoloAcquisizione.
            modelBuilder.HasMany(z => z.raccordihotelmovimenti_IdArticoloAcquisizione).WithOne(z => z.articoli_IdArticoloAcquisizione).HasForeignKey(z => z.IdArticoloAcquisizione);
            modelBuilder.HasMany(z => z.raggruppamentoarticolidettaglio).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.pacchettiaddebiti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasMany(z => z.matrimoniaddebiti).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            // matrimonimenu uses IdMenu as its key to articoli.
            modelBuilder.HasMany(z => z.matrimonimenu).WithOne(z => z.articoli).HasForeignKey(z => z.IdMenu);
            // ctrhotelprezzidata and ctrhotelstoricoprezzi both key on IdArrangiamento, each with
            // its own collection on the article.
            modelBuilder.HasMany(z => z.ctrhotelprezzidata).WithOne(z => z.articoli).HasForeignKey(z => z.IdArrangiamento);
            modelBuilder.HasMany(z => z.ctrhotelstoricoprezzi).WithOne(z => z.articoli).HasForeignKey(z => z.IdArrangiamento);
            modelBuilder.HasMany(z => z.preventiviimpegno).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasMany(z => z.movimentihaccp).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticoli);
            modelBuilder.HasMany(z => z.movimentiapparticoli).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.movimentimagazzinodistinta).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // movimentimagazzinodistinta has a second key, IdArticoloSostitutivo, apart from
            // IdArticolo.
            modelBuilder.HasMany(z => z.movimentimagazzinodistinta_IdArticoloSostitutivo).WithOne(z => z.articoli_IdArticoloSostitutivo).HasForeignKey(z => z.IdArticoloSostitutivo);
            modelBuilder.HasMany(z => z.articoliannotazioni).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticoli);
            // articoliricambiconsumabili points to articoli three times: IdArticolo,
            // IdArticoloVendibile and IdArticoloNonVendibile. Each needs its own named pair.
            modelBuilder.HasMany(z => z.articoliricambiconsumabili).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            modelBuilder.HasMany(z => z.articoliricambiconsumabili_IdArticoloVendibile).WithOne(z => z.articoli_IdArticoloVendibile).HasForeignKey(z => z.IdArticoloVendibile);
            modelBuilder.HasMany(z => z.articoliricambiconsumabili_IdArticoloNonVendibile).WithOne(z => z.articoli_IdArticoloNonVendibile).HasForeignKey(z => z.IdArticoloNonVendibile);
            modelBuilder.HasMany(z => z.ctrhotelprezziservizi).WithOne(z => z.articoli).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasMany(z => z.articoliscadenze).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // articolimanutenzioni is the last dependent collection, and the precision settings
            // follow.
            modelBuilder.HasMany(z => z.articolimanutenzioni).WithOne(z => z.articoli).HasForeignKey(z => z.IdArticolo);
            // HasPrecision(p, s) maps the decimal to p total digits with s after the point. Here
            // (7, 3) allows at most 9999.999, so only four integer digits remain. Changing it
            // changes the expected column type, so the database schema must match.
            modelBuilder.Property(x => x.PesoLordo).HasPrecision(7, 3);
            modelBuilder.Property(x => x.PesoNetto).HasPrecision(7, 3);
            modelBuilder.Property(x => x.Volume).HasPrecision(7, 3);
            // A precision of (5, 2) holds values up to 999.99.
            modelBuilder.Property(x => x.RicaricaMinima).HasPrecision(5, 2);
            // The load and unload coefficients use (9, 4), which allows up to 99999.9999 with four
            // decimal places.
            modelBuilder.Property(x => x.CoefficienteCarico).HasPrecision(9, 4);
            modelBuilder.Property(x => x.CoefficienteScarico).HasPrecision(9, 4);
            // Prices use (13, 6): seven integer digits and six decimals, so the largest value is
            // 9999999.999999.
            modelBuilder.Property(x => x.PrezzoVendita).HasPrecision(13, 6);
            modelBuilder.Property(x => x.PrezzoAcquisto).HasPrecision(13, 6);
            // A precision of (4, 2) leaves two integer digits, so 99.99 is the largest value for
            // this field and the two grade fields.
            modelBuilder.Property(x => x.UtfCapacita).HasPrecision(4, 2);
            modelBuilder.Property(x => x.UtfGrado01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.UtfGrado02).HasPrecision(4, 2);
            // Capacita shares the (7, 3) layout of the weights, with a maximum of 9999.999.
            modelBuilder.Property(x => x.Capacita).HasPrecision(7, 3);
            // Pieces per package is a decimal with two places, so fractional counts such as 2.50
            // are stored, up to 9999.99.
            modelBuilder.Property(x => x.PezziPerConfezione).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CoefficienteVendita).HasPrecision(6, 2);
            // A precision of (8, 6) keeps six decimals but only two integer digits, so 99.999999
            // is the ceiling.
            modelBuilder.Property(x => x.ConaiPeso).HasPrecision(8, 6);
        }
    }
}
