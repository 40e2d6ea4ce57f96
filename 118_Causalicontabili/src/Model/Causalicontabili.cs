/*
 * Holds one accounting reason for editing and binding. Each property setter stores its value in a
 * private field and then raises OnPropertyChanged with the property's name. The IDataErrorInfo
 * indexer checks five required fields on every call: Codice, Descrizione, IdModellicontabili,
 * DescrizioneAggiuntivaTipo and DescrizioneAggiuntivaRigoTipo. It sets the inherited IsValid flag
 * for the whole object and returns a message only for the column asked about. The constructor
 * presets both type fields to "M", so a new object fails only the other three checks. TipoModello
 * is set by GetCausali from the joined model row, not from the reason row.
 */
using Libreria;
using System.ComponentModel;

namespace Causalicontabili.Model
{
    /// <summary>
    /// OnPropertyChanged and IsValid come from ZENRELORModel. IDataErrorInfo lets bound views ask
    /// for a message per property.
    /// </summary>
    public class Causalicontabili : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields, one per property below; assigning a field directly changes the value
        /// without raising OnPropertyChanged.
        /// </summary>
        private int id;
        private string codice;
        private string descrizione;
        private int idmodellicontabili;
        private string descrizioneaggiuntivatipo;
        private string descrizioneaggiuntivadescrizione;
        private string descrizioneaggiuntivadescr1;
        private string descrizioneaggiuntivatipo1;
        private string descrizioneaggiuntivadescr2;
        private string descrizioneaggiuntivatipo2;
        private string descrizioneaggiuntivarigotipo;
        private string descrizioneaggiuntivarigodescrizione;
        private string descrizioneaggiuntivarigodescr1;
        private string descrizioneaggiuntivarigotipo1;
        private string descrizioneaggiuntivarigodescr2;
        private string descrizioneaggiuntivarigotipo2;
        /// <summary>
        /// The two sezionale numbers are nullable, so an unset value stays null rather than 0. The
        /// indexer does not check them.
        /// </summary>
        private int? sezionaleiva;
        private int? sezionaleivacee;
        private string competenzaiva;
        private string gestionepartite;
        private string gestionecespiti;
        private string causalecollegata;
        private string causaleincassopagamento;
        /// <summary>
        /// The sw fields are bool?, so each flag has a third, null state besides true and false.
        /// None of them is validated.
        /// </summary>
        private bool? swstampariferimentibollato;
        private bool? swacquistiventilazione;
        private bool? swgestioneplafond;
        private bool? swstampabollato;
        private bool? swivadifferita;
        private bool? swrateirisconti;
        private bool? swfatturazero;
        private bool? swcentrocosti;
        private bool? swreversecharge;
        private bool? swregistrazionenonmodificabile;
        private bool? swrichiestatipoblacklist;
        private bool? swrichiestainviospesometro;
        private bool? swbloccoprotocollo;
        private string registroincassopagamento;
        private string condizionepagamento;
        private bool? swcausalesemplificati;
        private string tipodocumento;
        private bool? swnoscorporocorrispettivi;

        
        /// <summary>
        /// Aggiorna reads Id 0 as a record not yet stored; after a save, Id holds the database id.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// Each setter passes its own property name as a string literal, and the indexer compares
        /// columnName against the same literals. Renaming a property means changing both.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// 0, the int default, counts as missing in the indexer. GetCausali also joins on this
        /// value to find TipoModello.
        /// </summary>
        public int IdModellicontabili { get => idmodellicontabili; set { idmodellicontabili = value; OnPropertyChanged("IdModellicontabili"); } }
        [LunghezzaMax(1)]
        public string DescrizioneAggiuntivaTipo { get => descrizioneaggiuntivatipo; set { descrizioneaggiuntivatipo = value; OnPropertyChanged("DescrizioneAggiuntivaTipo"); } }
        [LunghezzaMax(50)]
        public string DescrizioneAggiuntivaDescrizione { get => descrizioneaggiuntivadescrizione; set { descrizioneaggiuntivadescrizione = value; OnPropertyChanged("DescrizioneAggiuntivaDescrizione"); } }
        [LunghezzaMax(30)]
        public string DescrizioneAggiuntivaDescr1 { get => descrizioneaggiuntivadescr1; set { descrizioneaggiuntivadescr1 = value; OnPropertyChanged("DescrizioneAggiuntivaDescr1"); } }
        [LunghezzaMax(10)]
        public string DescrizioneAggiuntivaTipo1 { get => descrizioneaggiuntivatipo1; set { descrizioneaggiuntivatipo1 = value; OnPropertyChanged("DescrizioneAggiuntivaTipo1"); } }
        [LunghezzaMax(30)]
        public string DescrizioneAggiuntivaDescr2 { get => descrizioneaggiuntivadescr2; set { descrizioneaggiuntivadescr2 = value; OnPropertyChanged("DescrizioneAggiuntivaDescr2"); } }
        [LunghezzaMax(10)]
        public string DescrizioneAggiuntivaTipo2 { get => descrizioneaggiuntivatipo2; set { descrizioneaggiuntivatipo2 = value; OnPropertyChanged("DescrizioneAggiuntivaTipo2"); } }
        [LunghezzaMax(1)]
        public string DescrizioneAggiuntivaRigoTipo { get => descrizioneaggiuntivarigotipo; set { descrizioneaggiuntivarigotipo = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo"); } }
        [LunghezzaMax(50)]
        public string DescrizioneAggiuntivaRigoDescrizione { get => descrizioneaggiuntivarigodescrizione; set { descrizioneaggiuntivarigodescrizione = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescrizione"); } }
        [LunghezzaMax(30)]
        public string DescrizioneAggiuntivaRigoDescr1 { get => descrizioneaggiuntivarigodescr1; set { descrizioneaggiuntivarigodescr1 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescr1"); } }
        [LunghezzaMax(10)]
        public string DescrizioneAggiuntivaRigoTipo1 { get => descrizioneaggiuntivarigotipo1; set { descrizioneaggiuntivarigotipo1 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo1"); } }
        [LunghezzaMax(30)]
        public string DescrizioneAggiuntivaRigoDescr2 { get => descrizioneaggiuntivarigodescr2; set { descrizioneaggiuntivarigodescr2 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoDescr2"); } }
        [LunghezzaMax(10)]
        public string DescrizioneAggiuntivaRigoTipo2 { get => descrizioneaggiuntivarigotipo2; set { descrizioneaggiuntivarigotipo2 = value; OnPropertyChanged("DescrizioneAggiuntivaRigoTipo2"); } }
        [CifreIntere(3)]
        public int? SezionaleIVA { get => sezionaleiva; set { sezionaleiva = value; OnPropertyChanged("SezionaleIVA"); } }
        [CifreIntere(3)]
        public int? SezionaleIVACEE { get => sezionaleivacee; set { sezionaleivacee = value; OnPropertyChanged("SezionaleIVACEE"); } }
        [LunghezzaMax(2)]
        public string CompetenzaIVA { get => competenzaiva; set { competenzaiva = value; OnPropertyChanged("CompetenzaIVA"); } }
        [LunghezzaMax(1)]
        public string GestionePartite { get => gestionepartite; set { gestionepartite = value; OnPropertyChanged("GestionePartite"); } }
        [LunghezzaMax(1)]
        public string GestioneCespiti { get => gestionecespiti; set { gestionecespiti = value; OnPropertyChanged("GestioneCespiti"); } }
        [LunghezzaMax(10)]
        public string Causalecollegata { get => causalecollegata; set { causalecollegata = value; OnPropertyChanged("Causalecollegata"); } }
        [LunghezzaMax(10)]
        public string CausaleIncassoPagamento { get => causaleincassopagamento; set { causaleincassopagamento = value; OnPropertyChanged("CausaleIncassoPagamento"); } }
        public bool? swStampaRiferimentiBollato { get => swstampariferimentibollato; set { swstampariferimentibollato = value; OnPropertyChanged("swStampaRiferimentiBollato"); } }
        public bool? swAcquistiVentilazione { get => swacquistiventilazione; set { swacquistiventilazione = value; OnPropertyChanged("swAcquistiVentilazione"); } }
        public bool? swGestionePlafond { get => swgestioneplafond; set { swgestioneplafond = value; OnPropertyChanged("swGestionePlafond"); } }
        public bool? swStampaBollato { get => swstampabollato; set { swstampabollato = value; OnPropertyChanged("swStampaBollato"); } }
        public bool? swIvaDifferita { get => swivadifferita; set { swivadifferita = value; OnPropertyChanged("swIvaDifferita"); } }
        public bool? swRateiRisconti { get => swrateirisconti; set { swrateirisconti = value; OnPropertyChanged("swRateiRisconti"); } }
        public bool? swFatturaZero { get => swfatturazero; set { swfatturazero = value; OnPropertyChanged("swFatturaZero"); } }
        public bool? swCentroCosti { get => swcentrocosti; set { swcentrocosti = value; OnPropertyChanged("swCentroCosti"); } }
        public bool? swReverseCharge { get => swreversecharge; set { swreversecharge = value; OnPropertyChanged("swReverseCharge"); } }
        public bool? swRegistrazioneNonModificabile { get => swregistrazionenonmodificabile; set { swregistrazionenonmodificabile = value; OnPropertyChanged("swRegistrazioneNonModificabile"); } }
        public bool? swRichiestaTipoBlackList { get => swrichiestatipoblacklist; set { swrichiestatipoblacklist = value; OnPropertyChanged("swRichiestaTipoBlackList"); } }
        public bool? swRichiestaInvioSpesometro { get => swrichiestainviospesometro; set { swrichiestainviospesometro = value; OnPropertyChanged("swRichiestaInvioSpesometro"); } }
        public bool? swBloccoProtocollo { get => swbloccoprotocollo; set { swbloccoprotocollo = value; OnPropertyChanged("swBloccoProtocollo"); } }
        [LunghezzaMax(2)]
        public string RegistroIncassoPagamento { get => registroincassopagamento; set { registroincassopagamento = value; OnPropertyChanged("RegistroIncassoPagamento"); } }
        [LunghezzaMax(10)]
        public string CondizionePagamento { get => condizionepagamento; set { condizionepagamento = value; OnPropertyChanged("CondizionePagamento"); } }
        public bool? swCausaleSemplificati { get => swcausalesemplificati; set { swcausalesemplificati = value; OnPropertyChanged("swCausaleSemplificati"); } }
        [LunghezzaMax(4)]
        public string TipoDocumento { get => tipodocumento; set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); } }
        public bool? swNoScorporoCorrispettivi { get => swnoscorporocorrispettivi; set { swnoscorporocorrispettivi = value; OnPropertyChanged("swNoScorporoCorrispettivi"); } }

        /// <summary>
        /// Presetting both type fields to "M" means a fresh object starts with those two required
        /// checks already met. The other three checks still fail until Codice, Descrizione and
        /// IdModellicontabili are set.
        /// </summary>
        public Causalicontabili() { 
            DescrizioneAggiuntivaTipo = "M";
            DescrizioneAggiuntivaRigoTipo = "M";
        }

        /// <summary>
        /// Null means no object-level error; all messages come from the indexer, per property.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// All five checks run whatever columnName is, so every lookup recomputes IsValid for the
        /// whole object. Example: with Codice "A1", Descrizione empty and IdModellicontabili 3,
        /// asking for "Codice" returns null, yet IsValid ends false because of Descrizione.
        /// </summary>
        public string this[string columnName] {
            get
            {
                // IsValid starts true and any failed check turns it false; nothing sets it back to
                // true within the same call.
                IsValid = true;
                // One message serves every required field.
                string messaggiovalidazione = "Campo obbligatorio";
                string messaggiofinale = null;

                // IsNullOrEmpty lets a string of spaces through, so " " counts as filled.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if(columnName == "Codice")
                        messaggiofinale = messaggiovalidazione;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        messaggiofinale = messaggiovalidazione; 
                }
                // Any nonzero id passes, including one with no matching model row.
                if (IdModellicontabili == 0)
                {
                    IsValid = false;
                    if (columnName == "IdModellicontabili")
                        messaggiofinale = messaggiovalidazione;
                }
                // This check and the next fail only if a caller clears the "M" set by the
                // constructor.
                if (string.IsNullOrEmpty(DescrizioneAggiuntivaTipo))
                {
                    IsValid = false;
                    if (columnName == "DescrizioneAggiuntivaTipo")
                        messaggiofinale = messaggiovalidazione;
                }
                if (string.IsNullOrEmpty(DescrizioneAggiuntivaRigoTipo))
                {
                    IsValid = false;
                    if (columnName == "DescrizioneAggiuntivaRigoTipo")
                        messaggiofinale = messaggiovalidazione;
                }

                // Null tells the binding that the asked column has no error. A column outside the
                // five checks always gets null.
                return messaggiofinale;
            }

        }


        /// <summary>
        /// TipoModello is not validated and has no length attribute; GetCausali fills it from the
        /// model joined on IdModellicontabili.
        /// </summary>
        private string tipomodello;
        public string TipoModello { get => tipomodello; set { tipomodello = value; OnPropertyChanged("TipoModello"); } }

    }
}
