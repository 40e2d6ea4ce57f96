/*
 * Holds one sezionale IVA record for editing and binding and is filled by GetSezionaliiva. Each
 * setter stores its value and raises OnPropertyChanged with the property's name. The
 * IDataErrorInfo indexer checks RegistroIVA, Sezionale and Descrizione on every call, sets the
 * inherited IsValid flag for the whole object and returns a message only for the column asked
 * about. There is no constructor, so a new instance fails all three checks.
 */
using Libreria;
using System.ComponentModel;

namespace Causalicontabili.Model
{
    public class Sezionaliiva : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields; the nullable ids and sw flags keep null as a state of their own, and the
        /// indexer checks none of them.
        /// </summary>
        private int id;
        private string registroiva;
        /// <summary>
        /// sezionale is a plain int, so it starts at 0, which the indexer treats as missing.
        /// </summary>
        private int sezionale;
        private bool? swintraacquisti;
        private bool? swintravendite;
        private bool? swagricolturavendite;
        private bool? swagricolturaconfsoci;
        private bool? swagricolturaconfterzi;
        private bool? swivapercassa;
        private bool? swsospensioneimposta;
        private bool? swbeniusati;
        private bool? swnumerazioneprotocollo;
        private string tiposezionalecorrispettivi;
        private string descrizione;
        private int? idcausalecorrispettivi;
        private int? idcausaleincassocorrispettivi;
        private bool? swcontabilizzazionegiornocorrispettivi;
        private int? idcentrocosto;
        private int? idappaltocommessa;
        private int? idcantiere;

        
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(1)]
        public string RegistroIVA { get => registroiva; set { registroiva = value; OnPropertyChanged("RegistroIVA"); } }
        [CifreIntere(2)]
        public int Sezionale { get => sezionale; set { sezionale = value; OnPropertyChanged("Sezionale"); } }
        public bool? swIntraAcquisti { get => swintraacquisti; set { swintraacquisti = value; OnPropertyChanged("swIntraAcquisti"); } }
        public bool? swIntraVendite { get => swintravendite; set { swintravendite = value; OnPropertyChanged("swIntraVendite"); } }
        public bool? swAgricolturaVendite { get => swagricolturavendite; set { swagricolturavendite = value; OnPropertyChanged("swAgricolturaVendite"); } }
        public bool? swAgricolturaConfSoci { get => swagricolturaconfsoci; set { swagricolturaconfsoci = value; OnPropertyChanged("swAgricolturaConfSoci"); } }
        public bool? swAgricolturaConfTerzi { get => swagricolturaconfterzi; set { swagricolturaconfterzi = value; OnPropertyChanged("swAgricolturaConfTerzi"); } }
        public bool? swIvaPerCassa { get => swivapercassa; set { swivapercassa = value; OnPropertyChanged("swIvaPerCassa"); } }
        public bool? swSospensioneImposta { get => swsospensioneimposta; set { swsospensioneimposta = value; OnPropertyChanged("swSospensioneImposta"); } }
        public bool? swBeniUsati { get => swbeniusati; set { swbeniusati = value; OnPropertyChanged("swBeniUsati"); } }
        public bool? swNumerazioneProtocollo { get => swnumerazioneprotocollo; set { swnumerazioneprotocollo = value; OnPropertyChanged("swNumerazioneProtocollo"); } }
        [LunghezzaMax(1)]
        public string TipoSezionaleCorrispettivi { get => tiposezionalecorrispettivi; set { tiposezionalecorrispettivi = value; OnPropertyChanged("TipoSezionaleCorrispettivi"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdCausaleCorrispettivi { get => idcausalecorrispettivi; set { idcausalecorrispettivi = value; OnPropertyChanged("IdCausaleCorrispettivi"); } }
        public int? IdCausaleIncassoCorrispettivi { get => idcausaleincassocorrispettivi; set { idcausaleincassocorrispettivi = value; OnPropertyChanged("IdCausaleIncassoCorrispettivi"); } }
        public bool? swContabilizzazioneGiornoCorrispettivi { get => swcontabilizzazionegiornocorrispettivi; set { swcontabilizzazionegiornocorrispettivi = value; OnPropertyChanged("swContabilizzazioneGiornoCorrispettivi"); } }
        public int? IdCentroCosto { get => idcentrocosto; set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); } }
        public int? IdAppaltoCommessa { get => idappaltocommessa; set { idappaltocommessa = value; OnPropertyChanged("IdAppaltoCommessa"); } }
        public int? IdCantiere { get => idcantiere; set { idcantiere = value; OnPropertyChanged("IdCantiere"); } }

        /// <summary>
        /// Null means no object-level error; messages come only from the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Example: with RegistroIVA "A", Sezionale 0 and Descrizione "X", asking for "Sezionale"
        /// returns the message and asking for "RegistroIVA" returns null. In both cases IsValid
        /// ends false.
        /// </summary>
        public string this[string columnName] {
            get
            {
                // IsValid is reset to true on each call and cleared by any failed check, so the
                // last lookup decides the flag for all fields.
                IsValid = true;
                string messaggiovalidazione = "Campo obbligatorio";
                string messaggiofinale = null;

                // A string of spaces passes IsNullOrEmpty and counts as filled.
                if (string.IsNullOrEmpty(RegistroIVA)) {
                    IsValid = false;
                    if (columnName == "RegistroIVA") 
                        messaggiofinale = messaggiovalidazione;
                }
                // Only 0 fails; a negative Sezionale passes this check.
                if (Sezionale == 0) {
                    IsValid = false;
                    if (columnName == "Sezionale") 
                        messaggiofinale = messaggiovalidazione;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") 
                        messaggiofinale = messaggiovalidazione;
                }

                // Columns other than the three checked always get null.
                return messaggiofinale;
            }

        }
    }
}
