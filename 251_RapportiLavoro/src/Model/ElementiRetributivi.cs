/*
 * Holds an Id, a Codice, a TipoCalcolo string and a reference to a Valoripaga object. Each setter
 * stores the value and then calls the inherited OnPropertyChanged with the property's name, even
 * when the new value equals the old one.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class Elementiretributivi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string tipocalcolo;
        private Valoripaga valorepaga;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set
            {
                tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }
        /// <summary>
        /// Only replacing the whole ValorePaga reference reaches this setter; changes made inside
        /// the referenced Valoripaga object pass through no code here.
        /// </summary>
        public Valoripaga ValorePaga
        {
            get { return valorepaga; }
            set
            {
                valorepaga = value;
                OnPropertyChanged("ValorePaga");
            }

        }
    }
}
