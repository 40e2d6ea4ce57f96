/*
 * Describes one item record as a bindable model with its code, description, contract link and
 * contract description. Each setter stores the value and raises change notification under the
 * property's name. The report filter holds one of these in its Voce property.
 */
using Libreria;

namespace StatisticaVociCedolino.Model
{
    public class Vocipaga: ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdContratto is nullable here, unlike the plain int in Aziendeattivitacontratti, so an
        /// item can carry no contract at all.
        /// </summary>
        private int? idcontratto;
        /// <summary>
        /// Codice is a short, ranging from -32768 to 32767, while Aziendeattivita uses a byte for
        /// its code.
        /// </summary>
        private short codice;
        private string descrizione;
        private string tipovoceautomatica;
        private string standard;
        /// <summary>
        /// DescrizioneContratto is stored separately from IdContratto, and setting one does not
        /// update the other.
        /// </summary>
        private string descrizionecontratto;

        public int Id {
            get {
                return id;
            }
            set {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int? IdContratto {
            get {
                return idcontratto;
            }
            set {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        public short Codice {
            get {
                return codice;
            }
            set {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Descrizione {
            get {
                return descrizione;
            }
            set {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string TipoVoceAutomatica {
            get {
                return tipovoceautomatica;
            }
            set {
                tipovoceautomatica = value;
                OnPropertyChanged("TipoVoceAutomatica");
            }
        }

        public string Standard {
            get {
                return standard;
            }
            set {
                standard = value;
                OnPropertyChanged("Standard");
            }
        }

        public string DescrizioneContratto {
            get {
                return descrizionecontratto;
            }
            set {
                descrizionecontratto = value;
                OnPropertyChanged("DescrizioneContratto");
            }
        }
    }
}
