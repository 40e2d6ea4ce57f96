/*
 * Bindable chart-of-accounts record; each setter stores its value and raises a change notification
 * named after the property.
 */
using Libreria;

namespace GruppiMerceologici.Model
{
    public class PianoConti : ZENRELORModel
    {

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
        /// Nullable, so a record may have no parent.
        /// </summary>
        int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        string tipolivello;
        /// <summary>
        /// TipoLivello and Tipo both carry LunghezzaMax(1); the codes they hold are not interpreted
        /// in this class.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoLivello
        {
            get { return tipolivello; }
            set
            {
                tipolivello = value;
                OnPropertyChanged("TipoLivello");
            }
        }

        int codice;
        /// <summary>
        /// Non-nullable, so a new record starts with Codice 0 until it is set.
        /// </summary>
        [CifreIntere(6)]
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

    }
}
