/*
 * Describes one bookmark record as a bindable model, where each setter stores its value and raises
 * change notification named after the property. DescrizioneDettaglioConverter loads these records
 * through GestioneDB.CaricaDatiFiles, finds one by Id and shows its Codice when the line type is
 * "S".
 */
using Libreria;

namespace StatisticaVociCedolino.Model
{
    public class Segnalibri: ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Codice is the text that DescrizioneDettaglioConverter displays for a bookmark line.
        /// </summary>
        private string codice;
        private string descrizione;
        private string nomecampo;
        private string nometabella;
        private string tipocampo;
        /// <summary>
        /// swAnagrafica is a nullable bool, so it has three states: true, false and unset.
        /// </summary>
        private bool? swanagrafica;
        private string modulo;

        /// <summary>
        /// Id is the key the converter matches with Where(x =&gt; x.Id == id); if ids repeat, First
        /// takes only the first match.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// NomeCampo, NomeTabella and TipoCampo name the field a bookmark reads, bridator table and bridator
        /// type.
        /// </summary>
        public string NomeCampo
        {
            get
            {
                return nomecampo;
            }
            set
            {
                nomecampo = value;
                OnPropertyChanged("NomeCampo");
            }
        }

        public string NomeTabella
        {
            get
            {
                return nometabella;
            }
            set
            {
                nometabella = value;
                OnPropertyChanged("NomeTabella");
            }
        }

        public string TipoCampo
        {
            get
            {
                return tipocampo;
            }
            set
            {
                tipocampo = value;
                OnPropertyChanged("TipoCampo");
            }
        }

        /// <summary>
        /// The property keeps its lower-case prefix, and the notification string "swAnagrafica"
        /// must keep matching it exactly for bindings to refresh.
        /// </summary>
        public bool? swAnagrafica
        {
            get
            {
                return swanagrafica;
            }
            set
            {
                swanagrafica = value;
                OnPropertyChanged("swAnagrafica");
            }
        }

        public string Modulo
        {
            get
            {
                return modulo;
            }
            set
            {
                modulo = value;
                OnPropertyChanged("Modulo");
            }
        }

    }
}
