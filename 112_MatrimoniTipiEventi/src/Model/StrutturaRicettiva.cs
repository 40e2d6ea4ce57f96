/*
 * Bindable Id and Descrizione pair shaped like Canale. Each setter stores its value and calls
 * OnPropertyChanged even when the value is unchanged.
 */
namespace MatrimoniTipiEventi.Model
{
    public class StrutturaRicettiva : Libreria.ZENRELORModel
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
