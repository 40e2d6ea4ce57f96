/*
 * Declares, through EF Core's fluent API, every one-to-many relationship in which a
 * schedecontabili row is the principal and rows of other tables point back to it through a foreign
 * key. Each statement pairs three things: a collection on schedecontabili, the single reference on
 * the dependent entity, and the dependent's key property. Many dependent types carry several keys
 * to this same table, one per accounting role, so each has its own collection and reference pair.
 * The statements are independent, so their order does not matter. The method only shapes the model
 * that EF builds and caches; it reads and writes no data.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping {
    /// <summary>
    /// The entity type is written with its full namespace because, inside this namespace, the bare
    /// name schedecontabili would resolve to this mapping class rather than to the model class.
    /// </summary>
    public class schedecontabili : IEntityTypeConfiguration<Libreria.Model.schedecontabili> {
        /// <summary>
        /// EF calls this once while it builds the model for the context, passing the builder for
        /// the model entity. Nothing here sets a delete behaviour, so EF applies its defaults to
        /// each relationship. A key whose type is nullable gives an optional link. A non-nullable
        /// key gives a required link that cascades deletes.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.schedecontabili> modelBuilder) {
            // Relations
            modelBuilder.HasMany(z => z.gruppimerce_SottocontoVendite).WithOne(z => z.schedecontabili_SottocontoVendite).HasForeignKey(z => z.SottocontoVendite);
            // gruppimerce has two keys to this table, one for sales and one for purchases. With
            // two relationships between the same pair of types, EF cannot tell which navigation
            // goes with which key, so each pairing must be stated explicitly.
            modelBuilder.HasMany(z => z.gruppimerce_SottocontoAcquisti).WithOne(z => z.schedecontabili_SottocontoAcquisti).HasForeignKey(z => z.SottocontoAcquisti);
            // clifor is linked twice in the same way, once through the cost account key and once
            // through the revenue account key.
            modelBuilder.HasMany(z => z.clifor_IdSottocontoCosto).WithOne(z => z.schedecontabili_IdSottocontoCosto).HasForeignKey(z => z.IdSottocontoCosto);
            modelBuilder.HasMany(z => z.clifor_IdSottocontoRicavo).WithOne(z => z.schedecontabili_IdSottocontoRicavo).HasForeignKey(z => z.IdSottocontoRicavo);
            modelBuilder.HasMany(z => z.articoli_IdSottocontoVendita).WithOne(z => z.schedecontabili_IdSottocontoVendita).HasForeignKey(z => z.IdSottocontoVendita);
            modelBuilder.HasMany(z => z.articoli_IdSottocontoAcquisti).WithOne(z => z.schedecontabili_IdSottocontoAcquisti).HasForeignKey(z => z.IdSottocontoAcquisti);
            // Here there is only one relationship, but the key name SottocontoContabile does not
            // follow EF's naming convention. Without HasForeignKey, EF would not match this key
            // and would add a shadow key column instead.
            modelBuilder.HasMany(z => z.tipiincassi).WithOne(z => z.schedecontabili).HasForeignKey(z => z.SottocontoContabile);
            // The collection is named pianoconti, but the key on the dependent side is
            // IdSchedeContabili, so any rename must keep both sides in step.
            modelBuilder.HasMany(z => z.pianoconti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSchedeContabili);
            // Sales and purchase lines have ten separate account keys, one per charge kind. Each
            // key needs bridator own collection and reference here, and a new charge kind needs a new
            // pair.
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdArrotondamenti).WithOne(z => z.schedecontabili_scIdArrotondamenti).HasForeignKey(z => z.scIdArrotondamenti);
            // If a new account key is added to the model but left out of this list, EF cannot work
            // out which navigation it belongs to.
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdMerci).WithOne(z => z.schedecontabili_scIdMerci).HasForeignKey(z => z.scIdMerci);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdOmaggio).WithOne(z => z.schedecontabili_scIdOmaggio).HasForeignKey(z => z.scIdOmaggio);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSconti).WithOne(z => z.schedecontabili_scIdSconti).HasForeignKey(z => z.scIdSconti);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdCassa).WithOne(z => z.schedecontabili_scIdCassa).HasForeignKey(z => z.scIdCassa);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSpeseImponibili).WithOne(z => z.schedecontabili_scIdSpeseImponibili).HasForeignKey(z => z.scIdSpeseImponibili);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSpeseIncasso).WithOne(z => z.schedecontabili_scIdSpeseIncasso).HasForeignKey(z => z.scIdSpeseIncasso);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSpeseEsenti).WithOne(z => z.schedecontabili_scIdSpeseEsenti).HasForeignKey(z => z.scIdSpeseEsenti);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSpeseTrasporto).WithOne(z => z.schedecontabili_scIdSpeseTrasporto).HasForeignKey(z => z.scIdSpeseTrasporto);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_scIdSpeseImballo).WithOne(z => z.schedecontabili_scIdSpeseImballo).HasForeignKey(z => z.scIdSpeseImballo);
            // reparti, movimentimagazzinoarticoli and movimentimagazzinoconti all use a property
            // called Sottoconto or IdSottoconto. Each key belongs to its own dependent type, so
            // the names do not clash.
            modelBuilder.HasMany(z => z.reparti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.Sottoconto);
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSottoconto);
            modelBuilder.HasMany(z => z.movimentimagazzinoconti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSottoconto);
            // The key property on primanotaconti is named IdSchedaSchedaContabile, and
            // HasForeignKey must match that name exactly.
            modelBuilder.HasMany(z => z.primanotaconti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSchedaSchedaContabile);
            // dgcontabilita links to this table through four keys, one for each asset-related
            // account role. Each key has a separately named collection here and a reference on the
            // dependent side.
            modelBuilder.HasMany(z => z.dgcontabilita_CespitiContoInsussistenzaPassiva).WithOne(z => z.schedecontabili_CespitiContoInsussistenzaPassiva).HasForeignKey(z => z.CespitiContoInsussistenzaPassiva);
            modelBuilder.HasMany(z => z.dgcontabilita_CespitiContoOrdinario).WithOne(z => z.schedecontabili_CespitiContoOrdinario).HasForeignKey(z => z.CespitiContoOrdinario);
            modelBuilder.HasMany(z => z.dgcontabilita_CespitiContoAnticipato).WithOne(z => z.schedecontabili_CespitiContoAnticipato).HasForeignKey(z => z.CespitiContoAnticipato);
            modelBuilder.HasMany(z => z.dgcontabilita_CespitiContoNonDedicibile).WithOne(z => z.schedecontabili_CespitiContoNonDedicibile).HasForeignKey(z => z.CespitiContoNonDedicibile);
            modelBuilder.HasMany(z => z.corrispettiviconti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSchedaContabile);
            // raccordihotel has six account keys: stay, stay tax, breakfast, lunch, dinner and
            // complimentary. Each key needs its own pair so that EF maps every key to the right
            // navigation.
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoSoggiorno).WithOne(z => z.schedecontabili_IdSottocontoSoggiorno).HasForeignKey(z => z.IdSottocontoSoggiorno);
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoTaxSoggiorno).WithOne(z => z.schedecontabili_IdSottocontoTaxSoggiorno).HasForeignKey(z => z.IdSottocontoTaxSoggiorno);
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoColazione).WithOne(z => z.schedecontabili_IdSottocontoColazione).HasForeignKey(z => z.IdSottocontoColazione);
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoPranzo).WithOne(z => z.schedecontabili_IdSottocontoPranzo).HasForeignKey(z => z.IdSottocontoPranzo);
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoCena).WithOne(z => z.schedecontabili_IdSottocontoCena).HasForeignKey(z => z.IdSottocontoCena);
            modelBuilder.HasMany(z => z.raccordihotel_IdSottocontoOmaggio).WithOne(z => z.schedecontabili_IdSottocontoOmaggio).HasForeignKey(z => z.IdSottocontoOmaggio);
            // raccordihotelmovimenti is linked only once, through IdSottoconto, so its navigations
            // carry no suffix.
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSottoconto);
            // Fixed-asset mappings have twelve account keys. Each collection is paired with bridator
            // own reference and key name. A mismatch between them would tie the key to the wrong
            // navigation or cause an error when the model is built.
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoAcquistoBene).WithOne(z => z.schedecontabili_ContoAcquistoBene).HasForeignKey(z => z.ContoAcquistoBene);
            // The twelve cespitiraccordi keys follow the collection-reference-key naming pattern,
            // where the suffix is the key name. This makes any mismatch visible when reading down
            // the block.
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoCostoAmmortamentoOrdinario).WithOne(z => z.schedecontabili_ContoCostoAmmortamentoOrdinario).HasForeignKey(z => z.ContoCostoAmmortamentoOrdinario);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoCostoAmmortamentoAnticipato).WithOne(z => z.schedecontabili_ContoCostoAmmortamentoAnticipato).HasForeignKey(z => z.ContoCostoAmmortamentoAnticipato);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoRivalutazione).WithOne(z => z.schedecontabili_ContoRivalutazione).HasForeignKey(z => z.ContoRivalutazione);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoSvalutazione).WithOne(z => z.schedecontabili_ContoSvalutazione).HasForeignKey(z => z.ContoSvalutazione);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoPlusvalenzaReinvestita).WithOne(z => z.schedecontabili_ContoPlusvalenzaReinvestita).HasForeignKey(z => z.ContoPlusvalenzaReinvestita);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoSpeseIncrementative).WithOne(z => z.schedecontabili_ContoSpeseIncrementative).HasForeignKey(z => z.ContoSpeseIncrementative);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoFondoAmmortamentoOrdinario).WithOne(z => z.schedecontabili_ContoFondoAmmortamentoOrdinario).HasForeignKey(z => z.ContoFondoAmmortamentoOrdinario);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoFondoAmmortamentoAnticipato).WithOne(z => z.schedecontabili_ContoFondoAmmortamentoAnticipato).HasForeignKey(z => z.ContoFondoAmmortamentoAnticipato);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoFondoAmmortamentoNonDeducibile).WithOne(z => z.schedecontabili_ContoFondoAmmortamentoNonDeducibile).HasForeignKey(z => z.ContoFondoAmmortamentoNonDeducibile);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoMinusvalenze).WithOne(z => z.schedecontabili_ContoMinusvalenze).HasForeignKey(z => z.ContoMinusvalenze);
            modelBuilder.HasMany(z => z.cespitiraccordi_ContoPlusvalenze).WithOne(z => z.schedecontabili_ContoPlusvalenze).HasForeignKey(z => z.ContoPlusvalenze);
            // raccorditassonomia and raccordoredditi both use IdSchedaContabile as their key, each
            // on its own dependent type.
            modelBuilder.HasMany(z => z.raccorditassonomia).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSchedaContabile);
            modelBuilder.HasMany(z => z.raccordoredditi).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSchedaContabile);
            // budgetcontabconti is the last relationship. A new dependent table that references
            // this one needs its own statement added to this method.
            modelBuilder.HasMany(z => z.budgetcontabconti).WithOne(z => z.schedecontabili).HasForeignKey(z => z.IdSottoconto);
        }
    }
}
