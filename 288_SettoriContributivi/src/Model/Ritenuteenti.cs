/*
 * Holds a withholding body's id, code and description, which QualificheEnti points to through
 * Ente; it does not implement IDataErrorInfo, so binding reports no validation errors for it, and
 * its setters store values unchecked.
 */
using Libreria;

namespace SettoriContributivi.Model
{
    public class Ritenuteenti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string codice;
        [LunghezzaMax(10)] public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private string descrizione;
        [LunghezzaMax(40)] 
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }



    }
}
