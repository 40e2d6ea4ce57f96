/*
 * Holds one internal client record as a set of change-notifying properties, each backed by a
 * private field; every setter writes the field and then passes the property's own name to
 * OnPropertyChanged, so bound views see each assignment. Nullable types let most values stay
 * unset, while Id and AggiornaClifor always hold a value. The constructor gives two counts their
 * starting values, and the IDataErrorInfo members report no field error for any column. An
 * Anagrafica reference and a ListaCtrpaghe collection link the record to related data that other
 * code loads and assigns.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations.Schema;

namespace ClientiInterno.Model
{
    /// <summary>
    /// ZENRELORModel supplies the OnPropertyChanged method and the IsValid member used below, since
    /// neither is declared in this class; IDataErrorInfo lets data-bound views ask for error text
    /// per column.
    /// </summary>
    public class ClientiInterno : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The base constructor runs first, then a new record starts with NumeroPostazioni 3 and
        /// NumeroAttivazioni 1. Every other nullable property starts as null, Id as 0 and
        /// AggiornaClifor as false.
        /// </summary>
        public ClientiInterno() :base(){
            NumeroPostazioni = 3;
            NumeroAttivazioni = 1;
        }

        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Null until assigned. Replacing the reference raises a change for Anagrafica only; edits
        /// to fields inside the referenced object do not pass through this setter.
        /// </summary>
        Anagrafica anagrafica;
        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        /// <summary>
        /// Null is kept distinct from 0 here and in CodiceClifor, so code reading these values must
        /// check HasValue before using them.
        /// </summary>
        int? idclifor;
        public int? IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        int? codiceclifor;
        public int? CodiceClifor
        {
            get { return codiceclifor; }
            set
            {
                codiceclifor = value;
                OnPropertyChanged("CodiceClifor");
            }
        }

        /// <summary>
        /// Three states are possible: true, false and null. Consumers must decide how to treat null
        /// separately from false, and the same holds for every bool? flag in this class.
        /// </summary>
        bool? contrattobloccato;
        public bool? ContrattoBloccato
        {
            get { return contrattobloccato; }
            set
            {
                contrattobloccato = value;
                OnPropertyChanged("ContrattoBloccato");
            }
        }

        DateTime? datascadenzacontratto;
        public DateTime? DataScadenzaContratto
        {
            get { return datascadenzacontratto; }
            set
            {
                datascadenzacontratto = value;
                OnPropertyChanged("DataScadenzaContratto");
            }
        }

        short? distanzakm;
        public short? DistanzaKm
        {
            get { return distanzakm; }
            set
            {
                distanzakm = value;
                OnPropertyChanged("DistanzaKm");
            }
        }

        /// <summary>
        /// A byte, so the range is 0 to 255; the constructor sets 3 and the setter stores any value
        /// given, including null.
        /// </summary>
        byte? numeropostazioni;
        public byte? NumeroPostazioni
        {
            get { return numeropostazioni; }
            set
            {
                numeropostazioni = value;
                OnPropertyChanged("NumeroPostazioni");
            }
        }

        short? licenzauso;
        public short? LicenzaUso
        {
            get { return licenzauso; }
            set
            {
                licenzauso = value;
                OnPropertyChanged("LicenzaUso");
            }
        }

        short? numerocontratto;
        public short? NumeroContratto
        {
            get { return numerocontratto; }
            set
            {
                numerocontratto = value;
                OnPropertyChanged("NumeroContratto");
            }
        }

        /// <summary>
        /// LunghezzaMax(10) attaches a length limit to this column as metadata. The setter itself
        /// stores any string unchanged, including a longer one or null.
        /// </summary>
        string condizionepagamento;
        [LunghezzaMax(10)]
        public string CondizionePagamento
        {
            get { return condizionepagamento; }
            set
            {
                condizionepagamento = value;
                OnPropertyChanged("CondizionePagamento");
            }
        }

        /// <summary>
        /// Not nullable, so it is always true or false and starts as false.
        /// </summary>
        bool aggiornaclifor;
        public bool AggiornaClifor
        {
            get { return aggiornaclifor; }
            set
            {
                aggiornaclifor = value;
                OnPropertyChanged("AggiornaClifor");
            }
        }

        bool? rientrodocumentazione;
        public bool? RientroDocumentazione
        {
            get { return rientrodocumentazione; }
            set
            {
                rientrodocumentazione = value;
                OnPropertyChanged("RientroDocumentazione");
            }
        }

        short? annovariazioneistat;
        public short? AnnoVariazioneIstat
        {
            get { return annovariazioneistat; }
            set
            {
                annovariazioneistat = value;
                OnPropertyChanged("AnnoVariazioneIstat");
            }
        }

        string tipofatturazione;
        /// <summary>
        /// LunghezzaMax(1) marks this as a one-character value; as with the other string
        /// properties, the setter performs no length check.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoFatturazione
        {
            get { return tipofatturazione; }
            set
            {
                tipofatturazione = value;
                OnPropertyChanged("TipoFatturazione");
            }
        }

        /// <summary>
        /// Three separate nullable slots, 01 to 03, each a byte. The setters accept any value from
        /// 0 to 255, so a month range is not enforced here.
        /// </summary>
        byte? mesefatturazione01;
        public byte? MeseFatturazione01
        {
            get { return mesefatturazione01; }
            set
            {
                mesefatturazione01 = value;
                OnPropertyChanged("MeseFatturazione01");
            }
        }

        byte? mesefatturazione02;
        public byte? MeseFatturazione02
        {
            get { return mesefatturazione02; }
            set
            {
                mesefatturazione02 = value;
                OnPropertyChanged("MeseFatturazione02");
            }
        }

        byte? mesefatturazione03;
        public byte? MeseFatturazione03
        {
            get { return mesefatturazione03; }
            set
            {
                mesefatturazione03 = value;
                OnPropertyChanged("MeseFatturazione03");
            }
        }

        /// <summary>
        /// LoginSito and PasswordSito carry limits of 20 and 15 characters as attribute metadata,
        /// and both are stored exactly as assigned.
        /// </summary>
        string loginsito;
        [LunghezzaMax(20)]
        public string LoginSito
        {
            get { return loginsito; }
            set
            {
                loginsito = value;
                OnPropertyChanged("LoginSito");
            }
        }

        string passwordsito;
        [LunghezzaMax(15)]
        public string PasswordSito
        {
            get { return passwordsito; }
            set
            {
                passwordsito = value;
                OnPropertyChanged("PasswordSito");
            }
        }

        /// <summary>
        /// The constructor sets this to 1, so it is non-null on a new record until something
        /// assigns null.
        /// </summary>
        byte? numeroattivazioni;
        public byte? NumeroAttivazioni
        {
            get { return numeroattivazioni; }
            set
            {
                numeroattivazioni = value;
                OnPropertyChanged("NumeroAttivazioni");
            }
        }

        /// <summary>
        /// Assigning a new collection raises a change for ListaCtrpaghe. Adding or removing items
        /// only raises the collection's own CollectionChanged event, not this property's
        /// notification. The field starts as null.
        /// </summary>
        ObservableCollection<Ctrpaghe> listactrpaghe;
        public ObservableCollection<Ctrpaghe> ListaCtrpaghe
        {
            get { return listactrpaghe; }
            set
            {
                listactrpaghe = value;
                OnPropertyChanged("ListaCtrpaghe");
            }
        }

        int? numerocedolinianno;
        public int? NumeroCedoliniAnno
        {
            get { return numerocedolinianno; }
            set
            {
                numerocedolinianno = value;
                OnPropertyChanged("NumeroCedoliniAnno");
            }
        }

        short? licenzausorivenditore;
        public short? LicenzaUsoRivenditore
        {
            get { return licenzausorivenditore; }
            set
            {
                licenzausorivenditore = value;
                OnPropertyChanged("LicenzaUsoRivenditore");
            }
        }

        /// <summary>
        /// The lowercase sw prefix is part of the property name, so the string passed to
        /// OnPropertyChanged must match it exactly, including case, or bindings on the property
        /// will not refresh.
        /// </summary>
        bool? swassistenzaestesa;
        public bool? swAssistenzaEstesa
        {
            get { return swassistenzaestesa; }
            set
            {
                swassistenzaestesa = value;
                OnPropertyChanged("swAssistenzaEstesa");
            }
        }

        bool? swcloud;
        public bool? swCloud
        {
            get { return swcloud; }
            set
            {
                swcloud = value;
                OnPropertyChanged("swCloud");
            }
        }

        bool? swcore;
        public bool? swCore
        {
            get { return swcore; }
            set
            {
                swcore = value;
                OnPropertyChanged("swCore");
            }
        }

        bool? swassistenzabloccata;
        public bool? swAssistenzaBloccata
        {
            get { return swassistenzabloccata; }
            set
            {
                swassistenzabloccata = value;
                OnPropertyChanged("swAssistenzaBloccata");
            }
        }

        bool? swsolofatturazione;
        public bool? swSoloFatturazione
        {
            get { return swsolofatturazione; }
            set
            {
                swsolofatturazione = value;
                OnPropertyChanged("swSoloFatturazione");
            }
        }

        string codicecp;
        public string CodiceCP
        {
            get { return codicecp; }
            set
            {
                codicecp = value;
                OnPropertyChanged("CodiceCP");
            }
        }

        bool? swbloccoamministrazione;
        public bool? swBloccoAmministrazione
        {
            get { return swbloccoamministrazione; }
            set
            {
                swbloccoamministrazione = value;
                OnPropertyChanged("swBloccoAmministrazione");
            }
        }


        #region IDataError
        /// <summary>
        /// Null means no object-level error is ever reported.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Every query sets IsValid to true and returns null, whatever columnName is. Each lookup
        /// therefore marks the whole object valid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string RisultatoErrore = null;

                return RisultatoErrore;
            }
        }
        #endregion
    }
}
