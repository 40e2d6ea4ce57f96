/*
 * Holds one causalicontabili row for Entity Framework: Codice and Descrizione, many string
 * settings and nullable sw flags, a modellicontabili reference, and sixteen collections of rows in
 * other tables. Several collections share a type, such as four of clifor and four of dgmagazzino,
 * and each one stands for a separate relationship. The constructor starts every collection empty.
 * Nothing in the class reads or checks the settings, so their meaning rests wholly on the code
 * that uses them.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella causalicontabili
    /// </summary>
    public class causalicontabili
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string RegistroIncassoPagamento { get; set; }
        /// <summary>
        /// Nullable ints with no navigation property in this class, so EF keeps them as plain
        /// column values, and nothing here ties them to another row.
        /// </summary>
        public int? SezionaleIVA { get; set; }
        public int? SezionaleIVACEE { get; set; }
        /// <summary>
        /// Not nullable, so unlike SezionaleIVA it always holds a number, and that number is 0 on a
        /// new instance.
        /// </summary>
        public int IdModellicontabili { get; set; }
        public bool? swEsportaPN { get; set; }
        /// <summary>
        /// Twelve DescrizioneAggiuntiva strings form a plain set and a Rigo set of six each, with
        /// Tipo/Descr pairs numbered 1 and 2. They are independent columns, and no rule here ties a
        /// Tipo to its Descr.
        /// </summary>
        public string DescrizioneAggiuntivaTipo { get; set; }
        public string DescrizioneAggiuntivaDescrizione { get; set; }
        public string DescrizioneAggiuntivaDescr1 { get; set; }
        public string DescrizioneAggiuntivaTipo1 { get; set; }
        public string DescrizioneAggiuntivaDescr2 { get; set; }
        public string DescrizioneAggiuntivaTipo2 { get; set; }
        public string DescrizioneAggiuntivaRigoTipo { get; set; }
        public string DescrizioneAggiuntivaRigoDescrizione { get; set; }
        public string DescrizioneAggiuntivaRigoDescr1 { get; set; }
        public string DescrizioneAggiuntivaRigoTipo1 { get; set; }
        public string DescrizioneAggiuntivaRigoDescr2 { get; set; }
        public string DescrizioneAggiuntivaRigoTipo2 { get; set; }
        public string CompetenzaIVA { get; set; }
        public string GestionePartite { get; set; }
        public string GestioneCespiti { get; set; }
        public string Causalecollegata { get; set; }
        public string CausaleIncassoPagamento { get; set; }
        /// <summary>
        /// The sw flags are bool?, so each is true, false or null. A test such as flag == true
        /// treats null as false, while !flag.HasValue singles null out.
        /// </summary>
        public bool? swStampaRiferimentiBollato { get; set; }
        public bool? swAcquistiVentilazione { get; set; }
        public bool? swGestionePlafond { get; set; }
        public bool? swStampaBollato { get; set; }
        public bool? swIvaDifferita { get; set; }
        public bool? swRateiRisconti { get; set; }
        public bool? swFatturaZero { get; set; }
        public bool? swCentroCosti { get; set; }
        public bool? swReverseCharge { get; set; }
        public bool? swRegistrazioneNonModificabile { get; set; }
        public bool? swRichiestaTipoBlackList { get; set; }
        public bool? swRichiestaInvioSpesometro { get; set; }
        public bool? swBloccoProtocollo { get; set; }
        public string CondizionePagamento { get; set; }
        public bool? swCausaleSemplificati { get; set; }
        public string TipoDocumento { get; set; }
        public bool? swNoScorporoCorrispettivi { get; set; }
        /// <summary>
        /// Two sezionaliiva collections for two distinct relationships. EF needs a separate mapping
        /// for each, because the element type alone cannot tell them apart.
        /// </summary>
        public virtual List<sezionaliiva>? sezionaliiva_IdCausaleCorrispettivi { get; set; }
        public virtual List<sezionaliiva>? sezionaliiva_IdCausaleIncassoCorrispettivi { get; set; }
        public virtual List<raccordihoteldocumenti>? raccordihoteldocumenti { get; set; }
        /// <summary>
        /// Four clifor collections, one per relationship named by the suffix. A single clifor row
        /// may show up in several of them.
        /// </summary>
        public virtual List<clifor>? clifor_IdCausaleAcquistoFE { get; set; }
        public virtual List<clifor>? clifor_IdCausaleVenditaFE { get; set; }
        public virtual List<clifor>? clifor_IdCausaleAcquistoNcFE { get; set; }
        public virtual List<clifor>? clifor_IdCausaleVenditaNcFE { get; set; }
        /// <summary>
        /// This reference has no '?', yet the constructor does not set it, so it is null on a new
        /// instance until EF loads it or code assigns it.
        /// </summary>
        public virtual modellicontabili modellicontabili { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino_IdCausalePresentazioneDistinta { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino_IdCausaleIncassoDistinta { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino_IdCausaleAccreditoDistinta { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino_IdCausaleInsolutoEfetto { get; set; }
        /// <summary>
        /// Two documentimagazzino collections for separate relationships. One document may appear
        /// in either list or in both.
        /// </summary>
        public virtual List<documentimagazzino>? documentimagazzino_CausaleRegistrazioneDocumento { get; set; }
        public virtual List<documentimagazzino>? documentimagazzino_CausaleRegistrazioneIncassoPagamento { get; set; }
        public virtual List<primanota>? primanota { get; set; }
        public virtual List<dgcontabilita>? dgcontabilita_CespitiCausaleOrdinario { get; set; }
        public virtual List<dgcontabilita>? dgcontabilita_CespitiCausaleAnticipato { get; set; }

        public causalicontabili()
        {
            this.sezionaliiva_IdCausaleCorrispettivi = new List<sezionaliiva>();
            this.sezionaliiva_IdCausaleIncassoCorrispettivi = new List<sezionaliiva>();
            this.raccordihoteldocumenti = new List<raccordihoteldocumenti>();
            this.clifor_IdCausaleAcquistoFE = new List<clifor>();
            this.clifor_IdCausaleVenditaFE = new List<clifor>();
            this.clifor_IdCausaleAcquistoNcFE = new List<clifor>();
            this.clifor_IdCausaleVenditaNcFE = new List<clifor>();
            this.dgmagazzino_IdCausalePresentazioneDistinta = new List<dgmagazzino>();
            this.dgmagazzino_IdCausaleIncassoDistinta = new List<dgmagazzino>();
            this.dgmagazzino_IdCausaleAccreditoDistinta = new List<dgmagazzino>();
            this.dgmagazzino_IdCausaleInsolutoEfetto = new List<dgmagazzino>();
            this.documentimagazzino_CausaleRegistrazioneDocumento = new List<documentimagazzino>();
            this.documentimagazzino_CausaleRegistrazioneIncassoPagamento = new List<documentimagazzino>();
            this.primanota = new List<primanota>();
            this.dgcontabilita_CespitiCausaleOrdinario = new List<dgcontabilita>();
            this.dgcontabilita_CespitiCausaleAnticipato = new List<dgcontabilita>();
        }
    }
}
