/*
 * Bindable link between an Aziendeattivita and an Aziendeenti. Both references start null, and
 * each setter raises OnPropertyChanged with its property name.
 */
using Libreria;
namespace Aziende.Model
{
    public class Aziendeattivitaenti : ZENRELORModel
        {
        int id;
        Aziendeattivita attivita;
        /// <summary>
        /// The field aziendeenti is exposed as AziendeEnti, and that capitalized name is the string
        /// OnPropertyChanged receives.
        /// </summary>
        Aziendeenti aziendeenti;

        public int Id
            {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
            }

        public Aziendeattivita Attivita
            {
            get { return attivita; }
            set { attivita = value; OnPropertyChanged("Attivita"); }
            }

        public Aziendeenti AziendeEnti
            {
            get { return aziendeenti; }
            set { aziendeenti = value; OnPropertyChanged("AziendeEnti"); }
            }
        }
    }
