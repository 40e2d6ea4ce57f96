/*
 * Bindable record that pairs an id with a linked Anagrafica object and an optional register
 * number; every setter raises a change notification under its own property name.
 */
using GestioneAnagrafica.Model;
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Tax-assistance centre; bridator personal data live in a shared Anagrafica record.
    /// </summary>
    public class Caaf : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;
                OnPropertyChanged("Id");
            }
        }

        private Anagrafica datianagrafici;

        public Anagrafica DatiAnagrafici
        {
            get { return datianagrafici; }
            set { datianagrafici = value;
                OnPropertyChanged("DatiAnagrafici");
            }
        }

        /// <summary>
        /// Null means no register number is set, and zero counts as a separate value.
        /// </summary>
        private int? numeroalbo;

        public int? NumeroAlbo
        {
            get { return numeroalbo; }
            set { numeroalbo = value;
                OnPropertyChanged("NumeroAlbo");
            }
        }

    }
}
