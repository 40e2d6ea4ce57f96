/*
 * Holds one exemption summary row: a code with its description and two counts, guests and nights.
 * Each setter stores the value and passes the property name to the inherited OnPropertyChanged.
 * The counts are plain ints with no check, so zero or negatives pass through, and nothing here
 * links Pernotti to Ospiti.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class RiepilogoTassasoggiornoEsenzioni : ZENRELORModel
    {
        private string codice;
        private string descrizione;
        private int ospiti;
        private int pernotti;

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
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

        public int Ospiti
        {
            get { return ospiti; }
            set
            {
                ospiti = value;
                OnPropertyChanged("Ospiti");
            }
        }

        public int Pernotti
        {
            get { return pernotti; }
            set
            {
                pernotti = value;
                OnPropertyChanged("Pernotti");
            }
        }
    }


}
