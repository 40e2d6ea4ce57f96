/*
 * Holds one till document for the cash screens. It carries header values, amounts and dates, plus
 * the collections for lines, VAT, payments, open items, deposits and charges, the linked registry
 * records and the electronic-invoice data. Each backed property stores its value and then calls
 * OnPropertyChanged with its own name; the auto-properties near the end call nothing. The
 * constructor sets defaults and creates most collections before anything reads them. The string
 * indexer checks eight required fields on every call, updates IsValid for the whole object and
 * returns a message only for the column asked about. swRF and swFT are two views over
 * TipoDocumento.
 */
using System;
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;


namespace LibreriaHotel.Model
{
    /// <summary>
    /// A till document (receipt or invoice) with bridator lines, VAT, payments, open items and deposits.
    /// Required fields are reported through IDataErrorInfo.
    /// </summary>
    public class Cassa : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Backs TipoDocumento; swRF and swFT change it only through the TipoDocumento property, so
        /// its own notification is raised as well.
        /// </summary>
        private string tipodocumento;
        private DateTime datadocumento;
        /// <summary>
        /// Left at 0 by the constructor, and the indexer treats 0 as missing, so a new document
        /// fails this check until a number is assigned.
        /// </summary>
        private int numerodocumento;
        /// <summary>
        /// sezionale and numerocassa are given non-zero values by the constructor, so they pass the
        /// required check unless something later sets them back to 0.
        /// </summary>
        private byte sezionale;
        private byte numerocassa;
        private Nullable<int> idanagraficaintestatario;
        private Nullable<int> idanagraficareferente;
        private Nullable<int> idcliente;
        private Nullable<bool> swdifferito;
        private Nullable<decimal> importodifferito;
        private string camera;
        private Nullable<short> numeroospiti;
        private string tipofatturazione;
        private string numerofiscale;
        private string tipocalcolo;
        private string utente;
        private DateTime dataregistrazione;
        private Nullable<byte> numerogratuita;
        private Nullable<decimal> sconto;
        private Nullable<decimal> totaledocumento;
        private Nullable<decimal> scontocassa;
        private Nullable<decimal> corrispettivononpagato;
        private Nullable<DateTime> dataarrivo;
        private Nullable<DateTime> datapartenza;
        private Nullable<byte> contoacconto;
        private string note;
        private Nullable<decimal> tassasoggiorno;
        private int idstrutturaricettiva;
        private string provenienza;
        private Nullable<int> idprenotazioni;
        private string descrizione;
        private Nullable<DateTime> datamodifica;
        private string utentemodifica;
        private Nullable<int> idcarta;
        private Nullable<int> iddatife;
        private string intestazione;
        /// <summary>
        /// Five of the six collections are created in the constructor; listaaddebiti is not, so it
        /// stays null until assigned.
        /// </summary>
        private ObservableCollection<Cassadettaglio> listadettaglio;
        private ObservableCollection<Cassaiva> listaiva;
        private ObservableCollection<Cassaincassi> listaincassi;
        private ObservableCollection<Partite> listasospesi;
        private ObservableCollection<Cassaacconti> listaacconti;
        private GestioneAnagrafica.Model.Anagrafica intestatario;
        private GestioneAnagrafica.Model.Anagrafica referente;
        private string addebito;
        private ObservableCollection<Addebiti> listaaddebiti;

        /// <summary>
        /// These four amounts are never derived from the collections here; each reads back exactly
        /// what was last assigned, including null.
        /// </summary>
        private Nullable<decimal> acconto;
        private Nullable<decimal> caparradeposito;
        private Nullable<decimal> totalecomplessivo;
        private Nullable<decimal> nettoapagare;

        /// <summary>
        /// Starts false; only its setter changes it.
        /// </summary>
        private bool swnonstampato;

        private Destinatari destinatario;

        private int progressivoprenotazione;
        private bool swcontanti;
        private string descrizioneprenotazione;
        
        private Datife datife;
        private Datifedocumenti datifedoc;


        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// The setter stores any string without checking the length attribute; the values written
        /// by swRF and swFT, "RF" and "FT", are both two characters long.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); }
        }

        /// <summary>
        /// Starts at DateTime.MinValue, which the indexer reads as missing, so a new document is
        /// invalid until a date is set.
        /// </summary>
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        public int NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        public byte Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        /// <summary>
        /// The constructor takes this from InfoGlobali.NumeroCassa, or 1 when that is null.
        /// </summary>
        public byte NumeroCassa
        {
            get { return numerocassa; }
            set { numerocassa = value; OnPropertyChanged("NumeroCassa"); }
        }

        /// <summary>
        /// Setting this id does not change Intestatario, and setting Intestatario does not change
        /// this id; the two are stored separately.
        /// </summary>
        public Nullable<int> IdAnagraficaIntestatario
        {
            get { return idanagraficaintestatario; }
            set { idanagraficaintestatario = value; OnPropertyChanged("IdAnagraficaIntestatario"); }
        }

        public Nullable<int> IdAnagraficaReferente
        {
            get { return idanagraficareferente; }
            set { idanagraficareferente = value; OnPropertyChanged("IdAnagraficaReferente"); }
        }

        public Nullable<int> IdCliente
        {
            get { return idcliente; }
            set { idcliente = value; OnPropertyChanged("IdCliente"); }
        }

        /// <summary>
        /// Nullable, so it has three states: null, true and false. Nothing here ties it to
        /// ImportoDifferito, and setting one leaves the other as it was.
        /// </summary>
        public Nullable<bool> swDifferito
        {
            get { return swdifferito; }
            set { swdifferito = value; OnPropertyChanged("swDifferito"); }
        }

        /// <summary>
        /// The setter stores the value as given; the digit attributes are not checked by any code
        /// in this class.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoDifferito
        {
            get { return importodifferito; }
            set { importodifferito = value; OnPropertyChanged("ImportoDifferito"); }
        }

        [LunghezzaMax(20)]
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }

        public Nullable<short> NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }

        [LunghezzaMax(1)]
        public string TipoFatturazione
        {
            get { return tipofatturazione; }
            set { tipofatturazione = value; OnPropertyChanged("TipoFatturazione"); }
        }

        [LunghezzaMax(20)]
        public string NumeroFiscale
        {
            get { return numerofiscale; }
            set { numerofiscale = value; OnPropertyChanged("NumeroFiscale"); }
        }

        /// <summary>
        /// Required by the indexer: null or an empty string is reported as missing.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set { tipocalcolo = value; OnPropertyChanged("TipoCalcolo"); }
        }

        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set { utente = value; OnPropertyChanged("Utente"); }
        }

        /// <summary>
        /// Like DataDocumento, DateTime.MinValue counts as missing, and that is the value a new
        /// Cassa starts with.
        /// </summary>
        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        public Nullable<byte> NumeroGratuita
        {
            get { return numerogratuita; }
            set { numerogratuita = value; OnPropertyChanged("NumeroGratuita"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> TotaleDocumento
        {
            get { return totaledocumento; }
            set { totaledocumento = value; OnPropertyChanged("TotaleDocumento"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> ScontoCassa
        {
            get { return scontocassa; }
            set { scontocassa = value; OnPropertyChanged("ScontoCassa"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> CorrispettivoNonPagato
        {
            get { return corrispettivononpagato; }
            set { corrispettivononpagato = value; OnPropertyChanged("CorrispettivoNonPagato"); }
        }

        public Nullable<DateTime> DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }

        public Nullable<DateTime> DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }

        public Nullable<byte> ContoAcconto
        {
            get { return contoacconto; }
            set { contoacconto = value; OnPropertyChanged("ContoAcconto"); }
        }

        [LunghezzaMax(70)]
        public string Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> TassaSoggiorno
        {
            get { return tassasoggiorno; }
            set { tassasoggiorno = value; OnPropertyChanged("TassaSoggiorno"); }
        }

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); }
        }

        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }

        public Nullable<int> IdPrenotazioni
        {
            get { return idprenotazioni; }
            set { idprenotazioni = value; OnPropertyChanged("IdPrenotazioni"); }
        }

        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public Nullable<DateTime> DataModifica
        {
            get { return datamodifica; }
            set { datamodifica = value; OnPropertyChanged("DataModifica"); }
        }


        [LunghezzaMax(20)]
        public string UtenteModifica
        {
            get { return utentemodifica; }
            set { utentemodifica = value; OnPropertyChanged("UtenteModifica"); }
        }


        public Nullable<int> IdCarta
        {
            get { return idcarta; }
            set { idcarta = value; OnPropertyChanged("IdCarta"); }
        }

        public Nullable<int> IdDatiFe
        {
            get { return iddatife; }
            set { iddatife = value; OnPropertyChanged("IdDatiFe"); }
        }





        /// <summary>
        /// Always null, so no object-level error is ever shown; every message comes from the
        /// indexer for a single column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Runs all eight checks on every call and returns "Campo obbligatorio" only when the
        /// column asked for is one that failed. Example: TipoDocumento is "RF" and NumeroDocumento
        /// is 0. Asking for "TipoDocumento" returns null, but IsValid ends up false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that IsValid reflects only this call's checks; any failing check
                // below sets it back to false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string sRet = null;
                // Each check runs whichever column is asked for, which is how one call refreshes
                // IsValid for all eight fields.
                if (string.IsNullOrEmpty(TipoDocumento))
                {
                    IsValid = false;
                    if (columnName == "TipoDocumento")
                        sRet = msg;
                }
                if (DataDocumento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataDocumento")
                        sRet = msg;
                }
                // Zero counts as missing here, so document number 0 can never pass.
                if (NumeroDocumento == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroDocumento")
                        sRet = msg;
                }
                // These two use 0 as missing; the constructor's defaults of 1 pass.
                if (Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale")
                        sRet = msg;
                }
                if (NumeroCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroCassa")
                        sRet = msg;
                }
                if (string.IsNullOrEmpty(TipoCalcolo))
                {
                    IsValid = false;
                    if (columnName == "TipoCalcolo")
                        sRet = msg;
                }
                if (string.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        sRet = msg;
                }
                if (DataRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataRegistrazione")
                        sRet = msg;
                }


                // Null when the named field passes, and also for any column name outside these
                // eight, such as "Note".
                return sRet;
            }
        }
        public string Intestazione
        {
            get { return intestazione; }
            set { intestazione = value; OnPropertyChanged("Intestazione"); }
        }

        /// <summary>
        /// Replacing the collection raises "ListaDettaglio". Items added to or removed from the
        /// existing collection are reported only by the ObservableCollection's own events.
        /// </summary>
        public ObservableCollection<Cassadettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set { listadettaglio = value; OnPropertyChanged("ListaDettaglio"); }
        }

        public ObservableCollection<Cassaiva> ListaIva
        {
            get { return listaiva; }
            set { listaiva = value; OnPropertyChanged("ListaIva"); }
        }

        public ObservableCollection<Cassaincassi> ListaIncassi
        {
            get { return listaincassi; }
            set { listaincassi = value; OnPropertyChanged("ListaIncassi"); }
        }

        public ObservableCollection<Partite> ListaSospesi
        {
            get { return listasospesi; }
            set { listasospesi = value; OnPropertyChanged("ListaSospesi"); }
        }

        public ObservableCollection<Cassaacconti> ListaAcconti
        {
            get { return listaacconti; }
            set { listaacconti = value; OnPropertyChanged("ListaAcconti"); }
        }

        public GestioneAnagrafica.Model.Anagrafica Intestatario
        {
            get { return intestatario; }
            set { intestatario = value; OnPropertyChanged("Intestatario"); }
        }

        public GestioneAnagrafica.Model.Anagrafica Referente
        {
            get { return referente; }
            set { referente = value; OnPropertyChanged("Referente"); }
        }

        public string Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }

        /// <summary>
        /// Not created by the constructor, so reading it on a new Cassa gives null until a
        /// collection is assigned.
        /// </summary>
        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
        }

        /// <summary>
        /// Unlike TotaleDocumento and the other amounts, these four carry no digit attributes.
        /// </summary>
        public Nullable<decimal> Acconto
        {
            get { return acconto; }
            set { acconto = value; OnPropertyChanged("Acconto"); }
        }

        public Nullable<decimal> CaparraDeposito
        {
            get { return caparradeposito; }
            set { caparradeposito = value; OnPropertyChanged("CaparraDeposito"); }
        }

        public Nullable<decimal> TotaleComplessivo
        {
            get { return totalecomplessivo; }
            set { totalecomplessivo = value; OnPropertyChanged("TotaleComplessivo"); }
        }

        public Nullable<decimal> NettoAPagare
        {
            get { return nettoapagare; }
            set { nettoapagare = value; OnPropertyChanged("NettoAPagare"); }
        }

        /// <summary>
        /// A checkbox-style view of TipoDocumento. Setting swRF to true writes "RF", and setting it
        /// to false writes "FT", so clearing RF selects FT rather than leaving no type.
        /// </summary>
        public bool swRF
        {
            set 
            {
                if(value)
                    TipoDocumento = "RF";
                else
                    TipoDocumento = "FT";
                // Both names are raised because a single TipoDocumento change flips both flags.
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
            }
            get 
            {
                // Any value other than "RF" reads false, including null. A new Cassa has a null
                // TipoDocumento, so swRF and swFT both read false until one of them is set.
                if (TipoDocumento == "RF")
                    return true;
                else
                    return false;
            }
        }

        /// <summary>
        /// Mirrors swRF: true writes "FT" and false writes "RF", so setting swFT to false has the
        /// same effect as setting swRF to true.
        /// </summary>
        public bool swFT
        {
            set
            {
                if (value)
                    TipoDocumento = "FT";
                else
                    TipoDocumento = "RF";
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
            }
            get
            {
                if (TipoDocumento == "FT")
                    return true;
                else
                    return false;
            }
        }

        public bool swNonStampato 
        { 
            get { return swnonstampato; } 
            set { swnonstampato = value; OnPropertyChanged("swNonStampato"); } 
        }

        public Destinatari Destinatario
        {
            get { return destinatario; }
            set { destinatario = value; OnPropertyChanged("Destinatario"); }
        }

        public int ProgressivoPrenotazione
        {
            get { return progressivoprenotazione; }
            set { progressivoprenotazione = value; OnPropertyChanged("ProgressivoPrenotazione"); }
        }

        /// <summary>
        /// Plain auto-properties that the constructor sets to true; setting them calls no
        /// OnPropertyChanged.
        /// </summary>
        public bool swModificabile 
        { 
            get; set;
        }

        public bool swCancellabile
        { 
            get; set;
        }

        /// <summary>
        /// Auto-property with no default and no notification, so it is null until assigned.
        /// </summary>
        public string Voucher
        {
            get; set;
        }

        public bool swContanti
        {
            get { return swcontanti; }
            set { swcontanti = value; OnPropertyChanged("swContanti"); }
        }

        public string DescrizionePrenotazione
        {
            get { return descrizioneprenotazione; }
            set { descrizioneprenotazione = value; OnPropertyChanged("DescrizionePrenotazione"); }
        }


        public Datife DatiFe
        {
            get { return datife; }
            set { datife = value; OnPropertyChanged("DatiFe"); }
        }


        public Datifedocumenti DatiFeDoc
        {
            get { return datifedoc; }
            set { datifedoc = value; OnPropertyChanged("DatiFeDoc"); }
        }

        // Columns of the till document that the cash screens read and write.
        public Nullable<decimal> ImportoBonus { get; set; }
        /// <summary>
        /// Like ImportoBonus, these are auto-properties: they start at null or false and call no
        /// OnPropertyChanged when set.
        /// </summary>
        public string MatricolaRegCassa { get; set; }
        public Nullable<int> NumeroChiusuraRegCassa { get; set; }
        public Nullable<int> NumeroScontrino { get; set; }
        public string NumeroFiscaleAnnullato { get; set; }
        /// <summary>
        /// Nullable, so null is distinct from false here.
        /// </summary>
        public Nullable<bool> swAnnullato { get; set; }
        public string NumeroDocumentoFornitore { get; set; }
        public string Note1 { get; set; }
        public string Note2 { get; set; }
        public string Note3 { get; set; }
        public string Note4 { get; set; }

        /// <summary>Set by the cash screen when the deposit used by this document must be zeroed on cancellation.</summary>
        public bool swAccontoDaAzzerare { get; set; }

        /// <summary>Set when the fiscal register prints the document to PDF.</summary>
        public bool swPdf { get; set; }



        /// <summary>
        /// Sets the defaults the indexer relies on and creates five of the six collections, so code
        /// can call Add on them right away; ListaAddebiti is left null.
        /// </summary>
        public Cassa()
        {
            Sezionale = 1;
            // A null InfoGlobali.NumeroCassa falls back to till 1; otherwise its value is cast to
            // byte.
            NumeroCassa = (InfoGlobali.NumeroCassa == null) ? (byte)1 : (byte)InfoGlobali.NumeroCassa;
            ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            ListaIncassi = new ObservableCollection<Cassaincassi>();
            ListaSospesi = new ObservableCollection<Partite>();
            ListaAcconti = new ObservableCollection<Cassaacconti>();
            ListaIva = new ObservableCollection<Cassaiva>();
            // New documents start editable and deletable.
            swModificabile = true;
            swCancellabile = true;

        }
    }
}
