/*
 * Stores one string in Rigo and passes each assignment to the inherited OnPropertyChanged under
 * the name "Rigo".
 */
namespace LibreriaModelStampe.Model
{
    public class Scontrini : Libreria.ZENRELORModel
    {
        string rigo;
        public string Rigo
        {
            get
            {
                return rigo;
            }
            set
            {
                rigo = value;
                // Called on every set, even when the new value equals the old one.
                OnPropertyChanged("Rigo");
            }
        }
    }
}
