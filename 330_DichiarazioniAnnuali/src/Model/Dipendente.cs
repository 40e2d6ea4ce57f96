/*
 * Bindable record of a fiscal code, a RagionprineVane text and an integer Id, built on
 * ZENRELORModel. Each setter assigns its field before calling OnPropertyChanged with the
 * property's name, so anything reacting to that call already reads the new value.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    public class Dipendente : ZENRELORModel
    {
        private string codicefiscale;
        private string ragionprinevane;
        private int id;

        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

    }
}
