/*
 * Holds an id, a description and two codes on a ZENRELORModel base, and only the two code setters
 * call OnPropertyChanged.
 */
using Libreria;
using Main.Model;

namespace Edilizia.Model
{
    public class AziendaEnte : ZENRELORModel
    {
        public AziendaEnte() { }

        private int id;
        public int Id
        {
            get { return id; }
            // Id and Descrizione store the value without calling OnPropertyChanged, so a binding
            // sees a new value only the next time it reads the property.
            set
            {
                id = value;
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
            }
        }

        private string codicecassa;
        public string CodiceCassa
        {
            get { return codicecassa; }
            set
            {
                codicecassa = value;
                OnPropertyChanged("CodiceCassa");
            }
        }

        private string codiceimpresa;
        public string CodiceImpresa
        {
            get { return codiceimpresa; }
            set
            {
                codiceimpresa = value;
                OnPropertyChanged("CodiceImpresa");
            }
        }

    }
}
