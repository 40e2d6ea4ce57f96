/*
 * Models a cash document header together with its lines, VAT rows, payments and linked cards, and
 * every field-backed setter raises a change notification so bound views refresh. The constructor
 * sets the defaults that the validation indexer would otherwise reject and creates three of the
 * child collections empty. The indexer re-checks every required header field on each call,
 * whichever column is asked. swRF and swFT are two boolean views over TipoDocumento, and Entrate
 * and Uscite split TotaleDocumento by that same type code.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace CarteAddebito.Model
{
    /// <summary>
    /// Cash desk document (receipt, invoice or deposit) with bridator lines, VAT breakdown, payments and
    /// charge cards; validation runs through the IDataErrorInfo indexer, which also sets IsValid.
    /// </summary>
    public class Cassa : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string tipodocumento;
        private DateTime datadocumento;
        private int numerodocumento;
        private byte sezionale;
        private byte numerocassa;
        private int? idanagraficaintestatario;
        private int? idanagraficareferente;
        private int? idcliente;
        private bool? swdifferito;
        private decimal? importodifferito;
        private string camera;
        private short? numeroospiti;
        private string tipofatturazione;
        private string numerofiscale;
        private string tipocalcolo;
        private string utente;
        private DateTime dataregistrazione;
        private byte? numerogratuita;
        private decimal? sconto;
        private decimal? totaledocumento;
        private decimal? scontocassa;
        private decimal? corrispettivononpagato;
        private DateTime? dataarrivo;
        private DateTime? datapartenza;
        private byte? contoacconto;
        private string note;
        private decimal? tassasoggiorno;
        private int idstrutturaricettiva;
        private string provenienza;
        private int? idprenotazioni;
        private string descrizione;
        private int? idcarta;
        private string intestazione;
        /// <summary>
        /// The constructor creates the first three child collections; listaaddebiti stays null
        /// until ListaCarteAddebito is assigned.
        /// </summary>
        private ObservableCollection<Cassadettaglio> listadettaglio;
        private ObservableCollection<Cassaiva> listaiva;
        private ObservableCollection<Cassaincassi> listaincassi;
        private Anagrafica intestatario;
        private Anagrafica referente;
        private string addebito;
        private ObservableCollection<Carteaddebito> listaaddebiti;
        private decimal? acconto;
        private decimal? caparradeposito;
        private decimal? totalecomplessivo;
        private decimal? nettoapagare;
        private bool swnonstampato;
        private Destinatari destinatario;
        private int progressivoprenotazione;

        public int Id 
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// TipoDocumento drives swRF, swFT, Entrate and Uscite; the codes compared in this class
        /// are "RF", "FT" and "ID". Setting it directly does not raise notifications for swRF or
        /// swFT, only their own setters do.
        /// </summary>
        [LunghezzaMax(2)] 
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); }
        }

        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        /// <summary>
        /// 0 is the int default and fails validation, so a new document stays invalid until a
        /// number is assigned.
        /// </summary>
        public int NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        /// <summary>
        /// Sezionale and NumeroCassa are bytes that fail validation at 0; the constructor starts
        /// both at 1.
        /// </summary>
        public byte Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        public byte NumeroCassa
        {
            get { return numerocassa; }
            set { numerocassa= value; OnPropertyChanged("NumeroCassa"); }
        }

        public int? IdAnagraficaIntestatario
        {
            get { return idanagraficaintestatario; }
            set { idanagraficaintestatario = value; OnPropertyChanged("IdAnagraficaIntestatario"); }
        }

        public int? IdAnagraficaReferente
        {
            get { return idanagraficareferente; }
            set { idanagraficareferente = value; OnPropertyChanged("IdAnagraficaReferente"); }
        }

        public int? IdCliente
        {
            get { return idcliente; }
            set { idcliente = value; OnPropertyChanged("IdCliente"); }
        }

        /// <summary>
        /// Nullable flag: null is a separate state from false, and validation never checks it.
        /// </summary>
        public bool? swDifferito
        {
            get { return swdifferito; }
            set { swdifferito = value; OnPropertyChanged("swDifferito"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImportoDifferito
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

        public short? NumeroOspiti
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

        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        public byte? NumeroGratuita
        {
            get { return numerogratuita; }
            set { numerogratuita = value; OnPropertyChanged("NumeroGratuita"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }

        /// <summary>
        /// Nullable total; Entrate and Uscite cast it to decimal, so it must hold a value before
        /// either is read for a matching type.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? TotaleDocumento
        {
            get 
            {
                return totaledocumento; 
            }
            set 
            { 
                totaledocumento = value; 
                OnPropertyChanged("TotaleDocumento");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ScontoCassa
        {
            get { return scontocassa; }
            set { scontocassa = value; OnPropertyChanged("ScontoCassa"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? CorrispettivoNonPagato
        {
            get { return corrispettivononpagato; }
            set { corrispettivononpagato = value; OnPropertyChanged("CorrispettivoNonPagato"); }
        }

        public DateTime? DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }

        public DateTime? DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }

        public byte? ContoAcconto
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
        public decimal? TassaSoggiorno
        {
            get { return tassasoggiorno; }
            set { tassasoggiorno = value; OnPropertyChanged("TassaSoggiorno"); }
        }

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva");}
        }

        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }

        public int? IdPrenotazioni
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

        #region IDataErrorInfo
        /// <summary>
        /// Always null: per-field messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: with TipoDocumento empty and Utente set, asking for "Utente" returns null but
        /// still leaves IsValid false, because every check runs on every call and only the message
        /// is filtered by columnName.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // The reset to true comes first so that an object flagged invalid earlier becomes
                // valid again once all fields are filled.
                IsValid = true;
                string strMessage = "Campo obbligatorio";

                string result = null;

                if (String.IsNullOrEmpty(TipoDocumento))
                {
                    IsValid = false;

                    if (columnName == "TipoDocumento")
                        result = strMessage;
                }

                // An unassigned DateTime holds DateTime.MinValue, so that value is treated as a
                // missing date; DataRegistrazione is checked the same way below.
                if (DataDocumento == DateTime.MinValue)
                {
                    IsValid = false;

                    if (columnName == "DataDocumento")
                        result = strMessage;
                }

                if (NumeroDocumento == 0)
                {
                    IsValid = false;

                    if (columnName == "NumeroDocumento")
                        result = strMessage;
                }

                if (Sezionale == 0)
                {
                    IsValid = false;

                    if (columnName == "Sezionale")
                        result = strMessage;
                }

                if (NumeroCassa == 0)
                {
                    IsValid = false;

                    if (columnName == "NumeroCassa")
                        result = strMessage;
                }

                // String.IsNullOrEmpty rejects null and "" but accepts whitespace, so "  " passes
                // this check; Utente follows the same rule.
                if (String.IsNullOrEmpty(TipoCalcolo))
                {
                    IsValid = false;

                    if (columnName == "TipoCalcolo")
                        result = strMessage;
                }

                if (String.IsNullOrEmpty(Utente))
                {
                    IsValid = false;

                    if (columnName == "Utente")
                        result = strMessage;
                }

                if (DataRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;

                    if (columnName == "DataRegistrazione")
                        result = strMessage;
                }

                

                // Null means the asked column passed or is not one of the eight checked fields;
                // Camera, Note, the amounts and the rest never produce a message.
                return result;
            }
        }
        #endregion
        #region A cura della Vista

        /// <summary>
        /// Properties in this region are not covered by the validation indexer.
        /// </summary>
        public string Intestazione
        {
            get { return intestazione; }
            set { intestazione = value; OnPropertyChanged("Intestazione"); }
        }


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

        public Anagrafica Intestatario
        {
            get { return intestatario; }
            set { intestatario = value; OnPropertyChanged("Intestatario"); }
        }

        public Anagrafica Referente
        {
            get { return referente; }
            set { referente = value; OnPropertyChanged("Referente"); }
        }

        public string Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }

        public ObservableCollection<Carteaddebito> ListaCarteAddebito
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged("ListaCarteAddebito"); }
        }


        public decimal? Acconto
        {
            get { return acconto; }
            set { acconto = value; OnPropertyChanged("Acconto"); }
        }

        public decimal? CaparraDeposito
        {
            get { return caparradeposito; }
            set { caparradeposito = value; OnPropertyChanged("CaparraDeposito"); }
        }

        public decimal? TotaleComplessivo
        {
            get { return totalecomplessivo; }
            set { totalecomplessivo = value; OnPropertyChanged("TotaleComplessivo"); }
        }

        public decimal? NettoAPagare
        {
            get { return nettoapagare; }
            set { nettoapagare = value; OnPropertyChanged("NettoAPagare"); }
        }


        /// <summary>
        /// True only when TipoDocumento is exactly "RF"; a document of type "ID" reads false for
        /// both swRF and swFT.
        /// </summary>
        public bool swRF
        {
            get { if (TipoDocumento == "RF") return true; else return false;  }
            // Setting false always writes "FT", so clearing swRF on an "ID" document turns it into
            // "FT". Both notifications are raised because changing one flag changes the other.
            set { if (value) TipoDocumento = "RF"; else TipoDocumento = "FT";
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
            }
        }

        /// <summary>
        /// Mirror of swRF: true writes "FT", false writes "RF", and both flags are notified.
        /// </summary>
        public bool swFT
        {
            get { if (TipoDocumento == "FT") return true; else return false; }
            set { if (value) TipoDocumento = "FT"; else TipoDocumento = "RF"; 
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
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
        /// Plain auto-properties with no change notification, so a view does not refresh when these
        /// are set after binding; the constructor starts both at true.
        /// </summary>
        public bool swModificabile { get; set; }
        
        public bool swCancellabile { get; set; }

        public int? IdCarta { get => idcarta; set { idcarta = value; OnPropertyChanged("IdCarta"); } }

        #endregion

        public Cassa()
        {
            // Starting at 1 keeps these two byte fields clear of the zero check in the validation
            // indexer.
            Sezionale = 1;
            NumeroCassa = 1;
            // The collections are created empty so callers can add lines, payments and VAT rows
            // without a null check.
            ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            ListaIncassi = new ObservableCollection<Cassaincassi>();
            ListaIva = new ObservableCollection<Cassaiva>();


            swModificabile = true;
            swCancellabile = true;

           
        }

        /// <summary>
        /// Returns the total only for type "ID", otherwise 0; the cast needs TotaleDocumento to
        /// hold a value when the type matches.
        /// </summary>
        public decimal Entrate
        {
            get 
            { 
                if (TipoDocumento == "ID")
                    return (decimal)TotaleDocumento;
                else
                    return (decimal)0;

            }
        }

        /// <summary>
        /// Counts every type other than "ID", including a null TipoDocumento. Each document
        /// therefore lands in exactly one column: an "RF" with total 50 gives Entrate 0 and Uscite
        /// 50. CarteCassa uses a narrower rule that counts only "RD".
        /// </summary>
        public decimal Uscite
        {
            get 
            { 
                if (TipoDocumento != "ID")
                    return (decimal)TotaleDocumento;
                else
                    return (decimal)0;
            }
        }

    }
}
