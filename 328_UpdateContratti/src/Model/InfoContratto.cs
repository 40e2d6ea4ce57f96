/*
 * A local contract with change-notifying id, numeric code and description. The update view model
 * uses it for contract lists, for the chosen contract and for the prefilled description shown when
 * no local contract matches.
 */
using Libreria;

namespace UpdateContratti.Model 
{
    public class InfoContratto : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id;}
            set { id = value; OnPropertyChanged("Id"); }
        }

        int codice;
        public int Codice
        {
            get { return codice;}
            set { codice = value; OnPropertyChanged("Codice"); }
        }


        string descrizione;
        public string Descrizione
        {
            get { return descrizione;}
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

    }
}
