/*
 * Extends the shared company model with a Selezione flag that raises change notification, so bound
 * views refresh.
 */
namespace CancellazioneAzienda.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        bool selezione = false;
        public bool Selezione
        {
            get
            {
                return selezione;
            }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }
    }
}
