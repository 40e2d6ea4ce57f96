namespace MatrimoniEventi.Model
{
    /// <summary>
    /// Sales channel of an event. IdCanale on the event points to Id here.
    /// </summary>
    public class Canale:Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }

        }


    }
}
