/*
 * Links one article to one note by holding both keys, IdArticoli and IdAnnotazioni, and raises a
 * change notification on each key assignment.
 */
using Libreria;

namespace Servizi.Model
{
    public class Articoliannotazioni:ZENRELORModel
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

        private int idarticoli;
        public int IdArticoli
        {
            get { return idarticoli; }
            set
            {
                idarticoli = value;
                OnPropertyChanged("IdArticoli");
            }
        }

        private int idannotazioni;
        public int IdAnnotazioni
        {
            get { return idannotazioni; }
            set
            {
                idannotazioni = value;
                OnPropertyChanged("IdAnnotazioni");
            }
        }

        /// <summary>
        /// An auto-property with no notification, so a bound view does not refresh when it changes,
        /// unlike the three keys above.
        /// </summary>
        public string DescrizioneAnnotazione
        {
            get;
            set;
        }

    }
}
