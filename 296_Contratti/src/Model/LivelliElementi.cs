/*
 * Pairs a level and an element through IdLivello and IdElemento, adding a code and a byte
 * Progressivo; each setter stores the value and calls OnPropertyChanged. The IDataErrorInfo
 * indexer requires a non-zero Progressivo, and Clone returns a shallow copy.
 */
using System.ComponentModel;

namespace Contratti.Model
{
    public class LivelliElementi : Libreria.ZENRELORModel, IDataErrorInfo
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

        private int idlivello;
        public int IdLivello 
        {
            get { return idlivello; }
            set
            {
                idlivello = value;
                OnPropertyChanged("IdLivello");
            }
        }

        private int idelemento;
        public int IdElemento 
        {
            get { return idelemento; }
            set
            {
                idelemento = value;
                OnPropertyChanged("IdElemento");
            }
        }

        private string codice;
        public string Codice 
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private byte progressivo;
        public byte Progressivo 
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get 
            {
                IsValid = true;
                string error = "Campo obbligatorio";
                string err = null;
                // Progressivo is a byte, so it cannot be null: its default of 0 counts as missing
                // and any value from 1 to 255 passes. IsValid follows this check on every query,
                // whatever column is asked.
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo") err = error;
                }

                return err;
            }
        }
        /// <summary>
        /// This type's interface list does not include ICloneable, so Clone is reached only through
        /// a LivelliElementi reference, and its object result has to be cast back.
        /// </summary>
        public object Clone()
        {
            return MemberwiseClone();
        }
    
    }
}
