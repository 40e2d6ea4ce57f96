/*
 * Bindable Id and Descrizione pair. Each setter stores the value and then calls OnPropertyChanged
 * with the matching property name.
 */
namespace MatrimoniTipiEventi.Model
{
    public class Canale : Libreria.ZENRELORModel
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }

        }

    }
}
