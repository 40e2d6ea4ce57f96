/*
 * Bindable row holding a line number, a Descrizione text, a CodiceIva string and an amount. Each
 * setter stores the value and then calls OnPropertyChanged from ZENRELORModel. No IDataErrorInfo
 * indexer is declared, so nothing here marks a row as invalid.
 */
using Libreria;
using System.Runtime.CompilerServices;

namespace RegistratoreCassa.Model {
    public class MovimentiStorno : ZENRELORModel {

        public MovimentiStorno() { }

        private int rigo;
        public int Rigo { 
            get { 
                return rigo; 
            } 
            set { 
                rigo = value; 
                OnPropertyChanged();
            } 
        }

        private string descrizione;
        public string Descrizione { 
            get { 
                return descrizione; 
            } 
            set { 
                descrizione = value; 
                OnPropertyChanged();
            } 
        }

        private string codiceiva;
        public string CodiceIva { 
            get { 
                return codiceiva; 
            } 
            set { 
                codiceiva = value; 
                OnPropertyChanged();
            } 
        }

        /// <summary>
        /// Importo is a non-nullable decimal, so a new row starts at 0 and cannot hold null.
        /// </summary>
        private decimal importo;
        public decimal Importo { 
            get { 
                return importo; 
            } 
            set { 
                importo = value; 
                OnPropertyChanged();
            } 
        }
    }
}
