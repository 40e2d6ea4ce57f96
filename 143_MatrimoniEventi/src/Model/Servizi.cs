/*
 * Holds a billable service as an id, a description and a nullable Valore, where null means no
 * amount has been set rather than zero. Each setter raises a property-changed notification named
 * after the property, so bound lists update.
 */
namespace MatrimoniEventi.Model
{
    public class Servizi : Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;
        private decimal? valore;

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

        public decimal? Valore
        {
            get
            {
                return valore;
            }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }
    }
}
