/*
 * Defines a data-bound record with codes, descriptions, nullable section numbers, nullable
 * switches and a few text flags, plus a collection that reports its selected items. Every property
 * setter stores into its private field and then calls the inherited OnPropertyChanged with the
 * property's own name, so bound views refresh after each assignment. Length and digit limits are
 * declared per property through attributes from Libreria. Validation goes through IDataErrorInfo:
 * each indexer call rechecks five required fields, sets the inherited IsValid for the whole
 * object, and returns a message only for the column that was asked about. The collection class
 * reads IsSelected and Descrizione from its items to build one comma-separated string.
 */
using Microsoft.EntityFrameworkCore.Migrations;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Linq;
using System.Linq.Expressions;
using System.Text;
using System.Windows.Controls;
using System.Windows;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Notification and validation state come from the base class: OnPropertyChanged and IsValid
    /// are not declared here, so their behaviour depends on ZENRELORModel.
    /// </summary>
    public class Causalicontabili : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The notification string must match the property name exactly. A renamed property with an
        /// old string would silently stop refreshing bridator bindings.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        private int id;
        [Libreria.LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        private string codice;
        [Libreria.LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        private string descrizione;
        /// <summary>
        /// An unset int defaults to 0, and the indexer treats 0 as missing. A newly created object
        /// therefore fails validation on this field until a non-zero id is assigned.
        /// </summary>
        public int IdModellicontabili { get { return idmodellicontabili; } set { idmodellicontabili = value; OnPropertyChanged("IdModellicontabili"); } }
        private int idmodellicontabili;
        [Libreria.LunghezzaMax(1)]
        public string DescrizioneAggiuntivaTipo { get { return descrizioneaggiuntivatipo; } set { descrizioneaggiuntivatipo = value; OnPropertyChanged("DescrizioneAggiuntivaTipo"); } }
        private string descrizioneaggiuntivatipo;
        [Libreria.LunghezzaMax(50)]
        public string DescrizioneAggiuntivaDescrizione { get { return descrizioneaggiuntivadescrizione; } set { descrizioneaggiuntivadescrizione = value; OnPropertyChanged("DescrizioneAggiuntivaDescrizione"); } }
        private string descrizioneaggiuntivadescrizione;
        [Libreria.LunghezzaMax(30)]
        public string DescrizioneAggiuntivaDescr1 { get { return descrizioneaggiuntivadescr1; } set { descrizioneaggiuntivadescr1 = value; OnPropertyChanged("DescrizioneAggiuntivaDescr1"); } }
        private string descrizioneaggiuntivadescr1;
        [Libreria.LunghezzaMax(10)]
        public string DescrizioneAggiuntivaTipo1 { get { return descrizioneaggiuntivatipo1; } set { descrizioneaggiuntivatipo1 = value; OnPropertyChanged("DescrizioneAggiuntivaTipo1"); } }
        private string descrizioneaggiuntivatipo1;
        [Libreria.LunghezzaMax(30)]
        public string DescrizioneAggiuntivaDescr2 { get { return descrizioneaggiuntivadescr2; } set { descrizioneaggiuntivadescr2 = value; OnPropertyChanged("DescrizioneAggiuntivaDescr2"); } }
        private string descrizioneaggiuntivadescr2;
        [Libreria.LunghezzaMax(10)]
        public string DescrizioneAggiuntivaTipo2 { get { return descrizioneaggiuntivatipo2; } set { descrizioneaggiuntivatipo2 = value; OnPropertyChanged("DescrizioneAggiuntivaTipo2"); } }
        private string descrizioneaggiuntivatipo2;
        [Libreria.LunghezzaMax(1)]
        public string DescrizioneAggiuntivaRigoTipo { get { return descrizioneaggiuntivarigotipo; } set { descrizioneaggiuntivarigotipo = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo"); } }
        private string descrizioneaggiuntivarigotipo;
        [Libreria.LunghezzaMax(50)]
        public string DescrizioneAggiuntivaRigoDescrizione { get { return descrizioneaggiuntivarigodescrizione; } set { descrizioneaggiuntivarigodescrizione = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescrizione"); } }
        private string descrizioneaggiuntivarigodescrizione;
        [Libreria.LunghezzaMax(30)]
        public string DescrizioneAggiuntivaRigoDescr1 { get { return descrizioneaggiuntivarigodescr1; } set { descrizioneaggiuntivarigodescr1 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescr1"); } }
        private string descrizioneaggiuntivarigodescr1;
        [Libreria.LunghezzaMax(10)]
        public string DescrizioneAggiuntivaRigoTipo1 { get { return descrizioneaggiuntivarigotipo1; } set { descrizioneaggiuntivarigotipo1 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo1"); } }
        private string descrizioneaggiuntivarigotipo1;
        [Libreria.LunghezzaMax(30)]
        public string DescrizioneAggiuntivaRigoDescr2 { get { return descrizioneaggiuntivarigodescr2; } set { descrizioneaggiuntivarigodescr2 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescr2"); } }
        private string descrizioneaggiuntivarigodescr2;
        [Libreria.LunghezzaMax(10)]
        public string DescrizioneAggiuntivaRigoTipo2 { get { return descrizioneaggiuntivarigotipo2; } set { descrizioneaggiuntivarigotipo2 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo2"); } }
        private string descrizioneaggiuntivarigotipo2;
        /// <summary>
        /// Nullable, so null is allowed and is not checked by the indexer. The attribute declares a
        /// limit of three integer digits for non-null values.
        /// </summary>
        [Libreria.CifreIntere(3)]
        public int? SezionaleIVA { get { return sezionaleiva; } set { sezionaleiva = value; OnPropertyChanged("SezionaleIVA"); } }
        private int? sezionaleiva;
        [Libreria.CifreIntere(3)]
        public int? SezionaleIVACEE { get { return sezionaleivacee; } set { sezionaleivacee = value; OnPropertyChanged("SezionaleIVACEE"); } }
        private int? sezionaleivacee;
        [Libreria.LunghezzaMax(2)]
        public string CompetenzaIVA { get { return competenzaiva; } set { competenzaiva = value; OnPropertyChanged("CompetenzaIVA"); } }
        private string competenzaiva;
        [Libreria.LunghezzaMax(1)]
        public string GestionePartite { get { return gestionepartite; } set { gestionepartite = value; OnPropertyChanged("GestionePartite"); } }
        private string gestionepartite;
        [Libreria.LunghezzaMax(1)]
        public string GestioneCespiti { get { return gestionecespiti; } set { gestionecespiti = value; OnPropertyChanged("GestioneCespiti"); } }
        private string gestionecespiti;
        [Libreria.LunghezzaMax(10)]
        public string Causalecollegata { get { return causalecollegata; } set { causalecollegata = value; OnPropertyChanged("Causalecollegata"); } }
        private string causalecollegata;
        [Libreria.LunghezzaMax(10)]
        public string CausaleIncassoPagamento { get { return causaleincassopagamento; } set { causaleincassopagamento = value; OnPropertyChanged("CausaleIncassoPagamento"); } }
        private string causaleincassopagamento;
        /// <summary>
        /// The sw properties are nullable booleans with three states: true, false and null. None of
        /// them is checked by the indexer, so null is accepted.
        /// </summary>
        public bool? swStampaRiferimentiBollato { get { return swstampariferimentibollato; } set { swstampariferimentibollato = value; OnPropertyChanged("swStampaRiferimentiBollato"); } }
        private bool? swstampariferimentibollato;
        public bool? swAcquistiVentilazione { get { return swacquistiventilazione; } set { swacquistiventilazione = value; OnPropertyChanged("swAcquistiVentilazione"); } }
        private bool? swacquistiventilazione;
        public bool? swGestionePlafond { get { return swgestioneplafond; } set { swgestioneplafond = value; OnPropertyChanged("swGestionePlafond"); } }
        private bool? swgestioneplafond;
        public bool? swStampaBollato { get { return swstampabollato; } set { swstampabollato = value; OnPropertyChanged("swStampaBollato"); } }
        private bool? swstampabollato;
        public bool? swIvaDifferita { get { return swivadifferita; } set { swivadifferita = value; OnPropertyChanged("swIvaDifferita"); } }
        private bool? swivadifferita;
        public bool? swRateiRisconti { get { return swrateirisconti; } set { swrateirisconti = value; OnPropertyChanged("swRateiRisconti"); } }
        private bool? swrateirisconti;
        public bool? swFatturaZero { get { return swfatturazero; } set { swfatturazero = value; OnPropertyChanged("swFatturaZero"); } }
        private bool? swfatturazero;
        public bool? swCentroCosti { get { return swcentrocosti; } set { swcentrocosti = value; OnPropertyChanged("swCentroCosti"); } }
        private bool? swcentrocosti;
        public bool? swReverseCharge { get { return swreversecharge; } set { swreversecharge = value; OnPropertyChanged("swReverseCharge"); } }
        private bool? swreversecharge;
        public bool? swRegistrazioneNonModificabile { get { return swregistrazionenonmodificabile; } set { swregistrazionenonmodificabile = value; OnPropertyChanged("swRegistrazioneNonModificabile"); } }
        private bool? swregistrazionenonmodificabile;
        public bool? swRichiestaTipoBlackList { get { return swrichiestatipoblacklist; } set { swrichiestatipoblacklist = value; OnPropertyChanged("swRichiestaTipoBlackList"); } }
        private bool? swrichiestatipoblacklist;
        public bool? swRichiestaInvioSpesometro { get { return swrichiestainviospesometro; } set { swrichiestainviospesometro = value; OnPropertyChanged("swRichiestaInvioSpesometro"); } }
        private bool? swrichiestainviospesometro;
        public bool? swBloccoProtocollo { get { return swbloccoprotocollo; } set { swbloccoprotocollo = value; OnPropertyChanged("swBloccoProtocollo"); } }
        private bool? swbloccoprotocollo;
        [Libreria.LunghezzaMax(2)]
        public string RegistroIncassoPagamento { get { return registroincassopagamento; } set { registroincassopagamento = value; OnPropertyChanged("RegistroIncassoPagamento"); } }
        private string registroincassopagamento;
        [Libreria.LunghezzaMax(10)]
        public string CondizionePagamento { get { return condizionepagamento; } set { condizionepagamento = value; OnPropertyChanged("CondizionePagamento"); } }
        private string condizionepagamento;
        public bool? swCausaleSemplificati { get { return swcausalesemplificati; } set { swcausalesemplificati = value; OnPropertyChanged("swCausaleSemplificati"); } }
        private bool? swcausalesemplificati;
        public bool? swEsportaPN { get { return swesportapn; } set { swesportapn = value; OnPropertyChanged("swEsportaPN"); } }
        private bool? swesportapn;
        [Libreria.LunghezzaMax(4)]
        public string TipoDocumento { get { return tipodocumento; } set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); } }
        private string tipodocumento;
        public bool? swNoScorporoCorrispettivi { get { return swnoscorporocorrispettivi; } set { swnoscorporocorrispettivi = value; OnPropertyChanged("swNoScorporoCorrispettivi"); } }
        private bool? swnoscorporocorrispettivi;


        /// <summary>
        /// Always returns null, so no object-level error is ever reported. Errors surface only
        /// through the per-column indexer below.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every call re-evaluates all five required fields, whatever columnName is, so IsValid
        /// describes the whole object after any call. Example: with Codice "A" and Descrizione
        /// null, asking for "Codice" returns null, but IsValid ends up false because Descrizione
        /// failed.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that an earlier failure does not stay set after the user fills
                // the missing fields. Each failing check below then sets it back to false.
                IsValid = true;
                // The same text is used for every required field, so the message alone cannot tell
                // which field failed. The caller knows that from the column it asked about.
                string error = "Campo obbligatorio";
                string test = null;
                // IsNullOrEmpty accepts whitespace, so a Codice of " " counts as filled. Only null
                // or "" fail this check.
                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") test = error; }
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") test = error; }
                if (IdModellicontabili == 0) { IsValid = false; if (columnName == "IdModellicontabili") test = error; }
                if (string.IsNullOrEmpty(DescrizioneAggiuntivaTipo)) { IsValid = false; if (columnName == "DescrizioneAggiuntivaTipo") test = error; }
                if (string.IsNullOrEmpty(DescrizioneAggiuntivaRigoTipo)) { IsValid = false; if (columnName == "DescrizioneAggiuntivaRigoTipo") test = error; }
                // The result is non-null only when the requested column is one of the five checked
                // fields and that field is empty. Any other column name, including the optional
                // fields, returns null.
                return test;
            }
        }

        /// <summary>
        /// Proprieta aggiunte successivamente perche' colonne mancanti nel DB
        /// </summary>
        public string TipoCausale
        {
            // Unlike the earlier properties, these four carry no length attribute and are not
            // checked by the indexer, so any string or null is accepted.
            get
            {
                return tipocausale;
            }
            set
            {
                // The setter follows the same store-then-notify order as the other properties.
                // Notifying before the assignment would let bindings read the old value.
                tipocausale = value;
                OnPropertyChanged("TipoCausale");
            }
        }
        private string tipocausale;

        /// <summary>
        /// Modellicontabili has properties with the same names (RegistroIVA, AggiornamentoPco,
        /// AggiornamentoIva). Nothing in this class copies values between the two.
        /// </summary>
        public string RegistroIVA
        {
            get
            {
                return registroiva;
            }
            set
            {
                registroiva = value;
                OnPropertyChanged("RegistroIVA");
            }
        }
        private string registroiva;

        public string AggiornamentoPco
        {
            get
            {
                return aggiornamentopco;
            }
            set
            {
                aggiornamentopco = value;
                OnPropertyChanged("AggiornamentoPco");
            }
        }
        private string aggiornamentopco;

        public string AggiornamentoIva
        {
            get
            {
                return aggiornamentoiva;
            }
            set
            {
                aggiornamentoiva = value;
                OnPropertyChanged("AggiornamentoIva");
            }
        }
        private string aggiornamentoiva;

        /// <summary>
        /// Somiglia tanto a quello in Causaliiva ma e' un attributo aggiunto dall'esterno, percio' lo lascio nelle classi derivate
        /// </summary>
        public bool IsSelected { get; set; }


    }

    /// <summary>
    /// Costruisce una lista di oggetti derivati da Causalicontabili, alla quale aggiungo un metodo per riempire un datagridcomboboxcolumn di un datagrid
    /// </summary>
    public class ObservableCausaliiList : ObservableCollection<Causalicontabili>
    {

        /// <summary>
        /// Builds the text by walking the items in collection order and appending each selected
        /// item's Descrizione followed by a comma. Example: A selected, B not, C selected gives
        /// "A,C"; with nothing selected the result is the empty string.
        /// </summary>
        public override string ToString()
        {
            // In questo caso la lista sara' molto piccola percio' usero' un metodo brutale
            var sb = new StringBuilder();
            // Items is the collection's underlying list, so the loop sees the current contents and
            // order at the moment ToString is called.
            foreach (Causalicontabili item in Items)
            {
                // IsSelected raises no notification, so a binding on ToString is not refreshed
                // when the selection changes. A null Descrizione appends nothing but still adds
                // bridator comma: selecting A, null, C gives "A,,C".
                if (item.IsSelected) { sb.Append(item.Descrizione); sb.Append(','); }
            }
            // TrimEnd removes every trailing comma, not just the last one. Selecting A and then an
            // item with a null Descrizione first builds "A,," and returns "A". A Descrizione that
            // itself ends in a comma loses that comma too when it is the last selected item.
            return sb.ToString().TrimEnd(',');
        }


    }

}
