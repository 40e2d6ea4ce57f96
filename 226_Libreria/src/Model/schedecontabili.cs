/*
 * Entity Framework entity that many other tables refer to: besides its own scalar fields it
 * exposes 49 navigation collections of rows from other entities. Several of those entities refer
 * to it through more than one column, so the same element type appears in several collections told
 * apart by the suffix after the underscore. The constructor creates every one of the 49
 * collections as an empty list, so a new instance can take related rows at once and code can add
 * to any collection without a null check.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella schedecontabili
    /// </summary>
    public class schedecontabili
    {
        public int Id { get; set; }
        /// <summary>
        /// Codice is a required int separate from the Id key; when never set it is 0, not null.
        /// </summary>
        public int Codice { get; set; }
        public string Tipo { get; set; }
        public string Natura { get; set; }
        /// <summary>
        /// Three-state flag: null, false and true are distinct, so a comparison such as
        /// swCentroCosto == true is needed to read it as a condition.
        /// </summary>
        public bool? swCentroCosto { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// These three int? fields carry no navigation property in this class, so Entity Framework
        /// treats them as plain numbers here and they hold null when not given.
        /// </summary>
        public int? CostoIndeducibile { get; set; }
        public int? CostoRicavoEffettivo { get; set; }
        public int? ContoGirocontoBilancio { get; set; }
        /// <summary>
        /// Precaricato is three-state like swCentroCosto; a row built in code starts with null, not
        /// false.
        /// </summary>
        public bool? Precaricato { get; set; }
        /// <summary>
        /// Collections of a type that appears only once in this class can be paired with the other
        /// side's reference by Entity Framework convention alone.
        /// </summary>
        public virtual List<pianoconti>? pianoconti { get; set; }
        public virtual List<corrispettiviconti>? corrispettiviconti { get; set; }
        /// <summary>
        /// Six collections of raccordihotel share one element type, so Entity Framework cannot tell
        /// by convention which column of raccordihotel each one follows; each needs its own
        /// mapping, and renaming a collection means updating that mapping too.
        /// </summary>
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoSoggiorno { get; set; }
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoTaxSoggiorno { get; set; }
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoColazione { get; set; }
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoPranzo { get; set; }
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoCena { get; set; }
        public virtual List<raccordihotel>? raccordihotel_IdSottocontoOmaggio { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<raccorditassonomia>? raccorditassonomia { get; set; }
        public virtual List<raccordoredditi>? raccordoredditi { get; set; }
        /// <summary>
        /// Two clifor collections, again told apart only by suffix; a clifor row can appear in both
        /// lists when both of its columns point to the same row here.
        /// </summary>
        public virtual List<clifor>? clifor_IdSottocontoCosto { get; set; }
        public virtual List<clifor>? clifor_IdSottocontoRicavo { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual List<reparti>? reparti { get; set; }
        /// <summary>
        /// Twelve cespitiraccordi collections, from ContoAcquistoBene to ContoPlusvalenze, each
        /// standing for a different column of cespitiraccordi that points here, so one
        /// cespitiraccordi row may show up in several of them at once.
        /// </summary>
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoAcquistoBene { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoCostoAmmortamentoOrdinario { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoCostoAmmortamentoAnticipato { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoRivalutazione { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoSvalutazione { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoPlusvalenzaReinvestita { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoSpeseIncrementative { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoFondoAmmortamentoOrdinario { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoFondoAmmortamentoAnticipato { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoFondoAmmortamentoNonDeducibile { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoMinusvalenze { get; set; }
        public virtual List<cespitiraccordi>? cespitiraccordi_ContoPlusvalenze { get; set; }
        /// <summary>
        /// Ten lineavenditeacquisti collections with the scId prefix; like the groups above, each
        /// one needs its own mapping because all ten share the element type.
        /// </summary>
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdArrotondamenti { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdMerci { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdOmaggio { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSconti { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdCassa { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSpeseImponibili { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSpeseIncasso { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSpeseEsenti { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSpeseTrasporto { get; set; }
        public virtual List<lineavenditeacquisti>? lineavenditeacquisti_scIdSpeseImballo { get; set; }
        /// <summary>
        /// A single tipiincassi collection, so convention can pair it without extra mapping.
        /// </summary>
        public virtual List<tipiincassi>? tipiincassi { get; set; }
        /// <summary>
        /// Two gruppimerce collections, one for the vendite column and one for the acquisti column.
        /// </summary>
        public virtual List<gruppimerce>? gruppimerce_SottocontoVendite { get; set; }
        public virtual List<gruppimerce>? gruppimerce_SottocontoAcquisti { get; set; }
        /// <summary>
        /// Four dgcontabilita collections; the spelling NonDedicibile in the third name stays as
        /// written, since the mapping and any caller refer to it by that exact name.
        /// </summary>
        public virtual List<dgcontabilita>? dgcontabilita_CespitiContoOrdinario { get; set; }
        public virtual List<dgcontabilita>? dgcontabilita_CespitiContoAnticipato { get; set; }
        public virtual List<dgcontabilita>? dgcontabilita_CespitiContoNonDedicibile { get; set; }
        public virtual List<dgcontabilita>? dgcontabilita_CespitiContoInsussistenzaPassiva { get; set; }
        public virtual List<budgetcontabconti>? budgetcontabconti { get; set; }
        /// <summary>
        /// Two articoli collections, split by vendita and acquisti in the same way as gruppimerce
        /// above.
        /// </summary>
        public virtual List<articoli>? articoli_IdSottocontoVendita { get; set; }
        public virtual List<articoli>? articoli_IdSottocontoAcquisti { get; set; }
        public virtual List<movimentimagazzinoconti>? movimentimagazzinoconti { get; set; }
        public virtual List<primanotaconti>? primanotaconti { get; set; }

        /// <summary>
        /// The constructor assigns the 49 collections in the same order as their declarations; each
        /// assignment is independent, so the order has no effect.
        /// </summary>
        public schedecontabili()
        {
            // Each list is new, so two instances never share a collection; adding to one
            // instance's list leaves every other instance unchanged.
            this.pianoconti = new List<pianoconti>();
            this.corrispettiviconti = new List<corrispettiviconti>();
            this.raccordihotel_IdSottocontoSoggiorno = new List<raccordihotel>();
            this.raccordihotel_IdSottocontoTaxSoggiorno = new List<raccordihotel>();
            this.raccordihotel_IdSottocontoColazione = new List<raccordihotel>();
            this.raccordihotel_IdSottocontoPranzo = new List<raccordihotel>();
            this.raccordihotel_IdSottocontoCena = new List<raccordihotel>();
            this.raccordihotel_IdSottocontoOmaggio = new List<raccordihotel>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.raccorditassonomia = new List<raccorditassonomia>();
            this.raccordoredditi = new List<raccordoredditi>();
            this.clifor_IdSottocontoCosto = new List<clifor>();
            this.clifor_IdSottocontoRicavo = new List<clifor>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.reparti = new List<reparti>();
            this.cespitiraccordi_ContoAcquistoBene = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoCostoAmmortamentoOrdinario = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoCostoAmmortamentoAnticipato = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoRivalutazione = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoSvalutazione = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoPlusvalenzaReinvestita = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoSpeseIncrementative = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoFondoAmmortamentoOrdinario = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoFondoAmmortamentoAnticipato = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoFondoAmmortamentoNonDeducibile = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoMinusvalenze = new List<cespitiraccordi>();
            this.cespitiraccordi_ContoPlusvalenze = new List<cespitiraccordi>();
            this.lineavenditeacquisti_scIdArrotondamenti = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdMerci = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdOmaggio = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSconti = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdCassa = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSpeseImponibili = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSpeseIncasso = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSpeseEsenti = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSpeseTrasporto = new List<lineavenditeacquisti>();
            this.lineavenditeacquisti_scIdSpeseImballo = new List<lineavenditeacquisti>();
            this.tipiincassi = new List<tipiincassi>();
            this.gruppimerce_SottocontoVendite = new List<gruppimerce>();
            this.gruppimerce_SottocontoAcquisti = new List<gruppimerce>();
            this.dgcontabilita_CespitiContoOrdinario = new List<dgcontabilita>();
            this.dgcontabilita_CespitiContoAnticipato = new List<dgcontabilita>();
            this.dgcontabilita_CespitiContoNonDedicibile = new List<dgcontabilita>();
            this.dgcontabilita_CespitiContoInsussistenzaPassiva = new List<dgcontabilita>();
            this.budgetcontabconti = new List<budgetcontabconti>();
            this.articoli_IdSottocontoVendita = new List<articoli>();
            this.articoli_IdSottocontoAcquisti = new List<articoli>();
            this.movimentimagazzinoconti = new List<movimentimagazzinoconti>();
            this.primanotaconti = new List<primanotaconti>();
        }
    }
}
