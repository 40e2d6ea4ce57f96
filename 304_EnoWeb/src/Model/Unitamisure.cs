/*
 * A unit of measure whose setters store the backing field and then call the inherited
 * OnPropertyChanged with the property name, every time, even for an unchanged value.
 */
using Libreria;
using LibreriaMagazzino;

namespace EnoWeb.Model
{
    public class Unitamisure : ZENRELORModel
    {
        private int _Id;
        private string _Codice;
        private string _Descrizione; 
        private bool _swDefault;

        public int Id
        {
            get { return _Id; }
            set { _Id = value; OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(10)]
        public string Codice
        {
            get { return _Codice; }
            set { _Codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return _Descrizione; }
            set { _Descrizione = value; OnPropertyChanged("Descrizione"); 
            }
        }

        /// <summary>
        /// swDefault is a plain bool that starts false, and nothing here keeps only one unit marked
        /// as default.
        /// </summary>
        public bool swDefault
        {
            get { return _swDefault; }
            set { _swDefault = value; OnPropertyChanged("swDefault"); }
        }
    }
}
