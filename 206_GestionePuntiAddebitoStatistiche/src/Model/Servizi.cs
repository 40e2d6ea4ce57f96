/*
 * Bindable Servizi record holding Id, Codice, Descrizione and a nullable group id. Each setter
 * stores its value and calls OnPropertyChanged with the property's name.
 */
using Libreria;
namespace GestionePuntiAddebitoStatistiche.Model
{
    public class Servizi : ZENRELORModel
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
        /// Nullable, so null stands apart from 0, and the string passed to OnPropertyChanged is the
        /// property name as written rather than the field name.
        /// </summary>
        public int? IdGrupppoMerceologico
        {
            get => idgruppomerceologico;
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGrupppoMerceologico");
            }
        }

        int id;
        string codice;
        string descrizione;
        int? idgruppomerceologico;
    }
}
