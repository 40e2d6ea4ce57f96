using Libreria;
namespace Servizi.Model
{
    /// <summary>
    /// Note entry with an id and a description; change notification comes from ZENRELORModel.
    /// </summary>
    public class Annotazioni:ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string descrizione;
        /// <summary>
        /// Limited to 50 characters by the length attribute.
        /// </summary>
        [LunghezzaMax(50)]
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
