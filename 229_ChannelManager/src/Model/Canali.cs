using Libreria;

namespace ChannelManager.Model
{
    /// <summary>
    /// Bindable channel record; each setter raises a notification named after bridator property, whether
    /// or not the value changed.
    /// </summary>
    public class Canali:ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipo;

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

        public string Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");

            }
        }
    }
}
