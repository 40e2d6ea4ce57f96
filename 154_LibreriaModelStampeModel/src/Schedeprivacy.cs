/*
 * Carries the values for a guest privacy form: the same business and establishment header as
 * Schedearrivo, then room, guest name, arrival and departure, booking number and description, a
 * room filter string and an email. All properties are strings except the swFinestra bool and the
 * int ProgressivoPrenotazione. Each setter stores its value and then notifies through the
 * inherited OnPropertyChanged, with no validation.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    public class Schedeprivacy : ZENRELORModel
    {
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
        /// Camera and CameraFiltro are two independent strings; setting either one leaves the other
        /// as it was, and nothing in this class filters by either.
        /// </summary>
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

        /// <summary>
        /// Int defaulting to 0, so an unset booking number cannot be told apart from a real 0.
        /// Schedearrivo keeps its Progressivo as text, so copying between the two needs a
        /// conversion, and non-numeric text has no int value.
        /// </summary>
        private int progressivoprenotazione;
        public int ProgressivoPrenotazione
        {
            get { return progressivoprenotazione; }
            set
            {
                progressivoprenotazione = value;
                OnPropertyChanged("ProgressivoPrenotazione");
            }
        }

        private string descrizioneprenotazione;
        public string DescrizionePrenotazione
        {
            get { return descrizioneprenotazione; }
            set
            {
                descrizioneprenotazione = value;
                OnPropertyChanged("DescrizionePrenotazione");
            }
        }

        /// <summary>
        /// Declared after the booking fields although it pairs with DataArrivo; both are text and
        /// are not checked against each other.
        /// </summary>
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

        private string camerafiltro;
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                OnPropertyChanged("CameraFiltro");
            }
        }

        /// <summary>
        /// Plain string, not checked for a valid address format; may be null.
        /// </summary>
        private string email;
        public string Email
        {
            get { return email; }
            set
            {
                email = value;
                OnPropertyChanged("Email");
            }
        }
    }
}
