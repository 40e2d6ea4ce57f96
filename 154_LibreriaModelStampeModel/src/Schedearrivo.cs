/*
 * Holds every value printed on a guest arrival card: the business and establishment header, the
 * card's room, number and date, the guest's personal and identity-document details, up to nine
 * other party members, and stay details such as dates, arrival time, room, room type, rate,
 * deposit and employee. Apart from the swFinestra flag, every property is a string, so dates,
 * times and amounts arrive already formatted and are stored as given, with no parsing or checks.
 * Each setter stores the value and calls the inherited OnPropertyChanged with its name, even when
 * the value is unchanged.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    public class Schedearrivo : ZENRELORModel
    {
        /// <summary>
        /// Bool starting false; a flag with the same name appears on CassaHotel and Schedeprivacy,
        /// each a separate field with no link between them.
        /// </summary>
        private bool swfinestra;
        public bool swFinestra
        {
            get { return swfinestra; }
            set
            {
                swfinestra = value;
                OnPropertyChanged("swFinestra");
            }
        }

        /// <summary>
        /// NomeAzienda through LocalitaEsercizio repeat the first header properties of
        /// Schedeprivacy with identical names and types, but as separate declarations, so a change
        /// to one class's header must be repeated in the other to keep both prints aligned.
        /// </summary>
        private string nomeazienda;
        public string NomeAzienda
        {
            get { return nomeazienda; }
            set
            {
                nomeazienda = value;
                OnPropertyChanged("NomeAzienda");
            }
        }

        private string nomeesercizio;
        public string NomeEsercizio
        {
            get { return nomeesercizio; }
            set
            {
                nomeesercizio = value;
                OnPropertyChanged("NomeEsercizio");
            }
        }

        private string indirizzoesercizio;
        public string IndirizzoEsercizio
        {
            get { return indirizzoesercizio; }
            set
            {
                indirizzoesercizio = value;
                OnPropertyChanged("IndirizzoEsercizio");
            }
        }

        private string localitaesercizio;
        public string LocalitaEsercizio
        {
            get { return localitaesercizio; }
            set
            {
                localitaesercizio = value;
                OnPropertyChanged("LocalitaEsercizio");
            }
        }

        /// <summary>
        /// CameraScheda and the later Camera are two independent strings; setting one never updates
        /// the other, so the card can carry two different room values if the caller fills them
        /// differently.
        /// </summary>
        private string camerascheda;
        public string CameraScheda
        {
            get { return camerascheda; }
            set
            {
                camerascheda = value;
                OnPropertyChanged("CameraScheda");
            }
        }

        /// <summary>
        /// Kept as a string, so a value such as 007 keeps its leading zeros, which an int field
        /// would drop.
        /// </summary>
        private string numeroscheda;
        public string NumeroScheda
        {
            get { return numeroscheda; }
            set
            {
                numeroscheda = value;
                OnPropertyChanged("NumeroScheda");
            }
        }

        /// <summary>
        /// Stored as text, unlike CassaHotel.DataDocumento, which is a DateTime; the string is kept
        /// exactly as set, so the caller fixes its format and nothing here rejects an invalid date.
        /// </summary>
        private string datascheda;
        public string DataScheda
        {
            get { return datascheda; }
            set
            {
                datascheda = value;
                OnPropertyChanged("DataScheda");
            }
        }

        private string nomecompleto;
        public string NomeCompleto
        {
            get { return nomecompleto; }
            set
            {
                nomecompleto = value;
                OnPropertyChanged("NomeCompleto");
            }
        }

        /// <summary>
        /// Free string with no list of allowed values; any text is accepted.
        /// </summary>
        private string sesso;
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }

        private string luogonascita;
        public string LuogoNascita
        {
            get { return luogonascita; }
            set
            {
                luogonascita = value;
                OnPropertyChanged("LuogoNascita");
            }
        }

        /// <summary>
        /// Text like every other date on this card, so nothing here detects two values written in
        /// different formats.
        /// </summary>
        private string datanascita;
        public string DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        private string nazionalita;
        public string Nazionalita
        {
            get { return nazionalita; }
            set
            {
                nazionalita = value;
                OnPropertyChanged("Nazionalita");
            }
        }

        /// <summary>
        /// IndirizzoResidenza and LocalitaResidenza are separate from IndirizzoEsercizio and
        /// LocalitaEsercizio; the names differ only in their suffix, so bindings must pick the
        /// right pair.
        /// </summary>
        private string indirizzoresidenza;
        public string IndirizzoResidenza
        {
            get { return indirizzoresidenza; }
            set
            {
                indirizzoresidenza = value;
                OnPropertyChanged("IndirizzoResidenza");
            }
        }

        private string localitaresidenza;
        public string LocalitaResidenza
        {
            get { return localitaresidenza; }
            set
            {
                localitaresidenza = value;
                OnPropertyChanged("LocalitaResidenza");
            }
        }

        private string tipodocumento;
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set
            {
                tipodocumento = value;
                OnPropertyChanged("TipoDocumento");
            }
        }

        /// <summary>
        /// A string here, while CassaHotel.NumeroDocumento is an int: the same property name
        /// carries different types in the two classes, so code copying between them must convert.
        /// </summary>
        private string numerodocumento;
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        /// <summary>
        /// Another date kept as text; the property with the same name on CassaHotel is a DateTime.
        /// </summary>
        private string datadocumento;
        public string DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        private string luogodocumento;
        public string LuogoDocumento
        {
            get { return luogodocumento; }
            set
            {
                luogodocumento = value;
                OnPropertyChanged("LuogoDocumento");
            }
        }

        /// <summary>
        /// AltroComponente1 to AltroComponente9 are nine fixed string slots rather than a
        /// collection: a tenth entry has no place unless a property is added, and unused slots stay
        /// null.
        /// </summary>
        private string altrocomponente1;
        public string AltroComponente1
        {
            get { return altrocomponente1; }
            set
            {
                altrocomponente1 = value;
                OnPropertyChanged("AltroComponente1");
            }
        }

        private string altrocomponente2;
        public string AltroComponente2
        {
            get { return altrocomponente2; }
            set
            {
                altrocomponente2 = value;
                OnPropertyChanged("AltroComponente2");
            }
        }

        private string altrocomponente3;
        public string AltroComponente3
        {
            get { return altrocomponente3; }
            set
            {
                altrocomponente3 = value;
                OnPropertyChanged("AltroComponente3");
            }
        }

        private string altrocomponente4;
        public string AltroComponente4
        {
            get { return altrocomponente4; }
            set
            {
                altrocomponente4 = value;
                OnPropertyChanged("AltroComponente4");
            }
        }

        private string altrocomponente5;
        public string AltroComponente5
        {
            get { return altrocomponente5; }
            set
            {
                altrocomponente5 = value;
                OnPropertyChanged("AltroComponente5");
            }
        }

        private string altrocomponente6;
        public string AltroComponente6
        {
            get { return altrocomponente6; }
            set
            {
                altrocomponente6 = value;
                OnPropertyChanged("AltroComponente6");
            }
        }

        private string altrocomponente7;
        public string AltroComponente7
        {
            get { return altrocomponente7; }
            set
            {
                altrocomponente7 = value;
                OnPropertyChanged("AltroComponente7");
            }
        }

        private string altrocomponente8;
        public string AltroComponente8
        {
            get { return altrocomponente8; }
            set
            {
                altrocomponente8 = value;
                OnPropertyChanged("AltroComponente8");
            }
        }

        private string altrocomponente9;
        public string AltroComponente9
        {
            get { return altrocomponente9; }
            set
            {
                altrocomponente9 = value;
                OnPropertyChanged("AltroComponente9");
            }
        }

        /// <summary>
        /// A string here, whereas the privacy form holds bridator booking number as an int.
        /// </summary>
        private string progressivo;
        /// <summary>
        /// Notifies as "Progressivo", matching the property name; Schedeprivacy names its
        /// counterpart ProgressivoPrenotazione.
        /// </summary>
        public string Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        /// <summary>
        /// Has no link to Schedeprivacy.DescrizionePrenotazione; the two are filled separately.
        /// </summary>
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// DataArrivo and DataPartenza are independent strings; nothing checks that departure
        /// follows arrival, since the text is never compared as dates here.
        /// </summary>
        private string dataarrivo;
        public string DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        private string datapartenza;
        public string DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        /// <summary>
        /// The arrival time is stored as its own string, separate from DataArrivo.
        /// </summary>
        private string oraarrivo;
        public string OraArrivo
        {
            get { return oraarrivo; }
            set
            {
                oraarrivo = value;
                OnPropertyChanged("OraArrivo");
            }
        }

        private string camera;
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        private string tipologiacamera;
        public string TipologiaCamera
        {
            get { return tipologiacamera; }
            set
            {
                tipologiacamera = value;
                OnPropertyChanged("TipologiaCamera");
            }
        }

        /// <summary>
        /// Tariffa and Acconto are amounts held as strings, so their decimal separator and currency
        /// format are whatever the caller wrote; Acconto on ComandaRistorante, by contrast, is a
        /// nullable decimal.
        /// </summary>
        private string tariffa;
        public string Tariffa
        {
            get { return tariffa; }
            set
            {
                tariffa = value;
                OnPropertyChanged("Tariffa");
            }
        }

        private string acconto;
        public string Acconto
        {
            get { return acconto; }
            set
            {
                acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        /// <summary>
        /// The last field of the card; like the rest it is unchecked text and may remain null.
        /// </summary>
        private string impiegato;
        public string Impiegato
        {
            get { return impiegato; }
            set
            {
                impiegato = value;
                OnPropertyChanged("Impiegato");
            }
        }
    }
}
