/*
 * Bindable Risorse record made of Id, two integer links, Codice and Descrizione. Each setter
 * stores the value and calls the inherited OnPropertyChanged with the property's own name, with no
 * validation.
 */
using Libreria;
namespace GestionePuntiAddebitoStatistiche.Model
{
    /// <summary>
    /// Resource record; IdStrutturaRicettiva ties it to a Strutturericettive entry and
    /// IdTipologieRisorse to bridator resource type.
    /// </summary>
    public class Risorse : ZENRELORModel
    {
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Plain int, not nullable, so an unset link reads as 0 rather than null.
        /// </summary>
        public int IdStrutturaRicettiva
        {
            get => idstrutturaricettiva;
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }
        public int IdTipologieRisorse
        {
            get => idtipologierisorse;
            set
            {
                idtipologierisorse = value;
                OnPropertyChanged("IdTipologieRisorse");
            }
        }
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Integer fields default to 0 and strings to null until they are set, and no setter
        /// rejects a value.
        /// </summary>
        int id;
        int idstrutturaricettiva;
        int idtipologierisorse;
        string codice;
        string descrizione;
    }
}
