/*
 * Holds one dated value for an element, optionally narrowed by IdLivello, IdRapporto, IdContratto,
 * IdProvincia and IdAzienda, each of which may be null. Elemento, Livello and SiglaProvincia are
 * separate strings kept next to the ids, and nothing here keeps them in step. Setters store the
 * value and call OnPropertyChanged, and the IDataErrorInfo indexer requires a Decorrenza and a
 * non-zero Valore.
 */
using System;
using System.ComponentModel;

namespace Contratti.Model
{
    public class ValoriPaga : Libreria.ZENRELORModel, IDataErrorInfo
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

        /// <summary>
        /// IdElemento is the only id here that is not nullable; 0 is its unset value, and
        /// validation does not flag it.
        /// </summary>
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

        private string elemento;
        public string Elemento 
        {
            get { return elemento; }
            set
            {
                elemento = value;
                OnPropertyChanged("Elemento");
            }
        }

        private int? idlivello;
        public int? IdLivello 
        {
            get { return idlivello; }
            set
            {
                idlivello = value;
                OnPropertyChanged("IdLivello");
            }
        }

        private string livello;
        public string Livello 
        {
            get { return livello; }
            set
            {
                livello = value;
                OnPropertyChanged("Livello");
            }
        }

        private int? idrapporto;
        public int? IdRapporto 
        {
            get { return idrapporto; }
            set
            {
                idrapporto = value;
                OnPropertyChanged("IdRapporto");
            }
        }

        private int? idcontratto;
        public int? IdContratto 
        {
            get { return idcontratto; }
            set
            {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        private int? idprovincia;
        public int? IdProvincia 
        {
            get { return idprovincia; }
            set
            {
                idprovincia = value;
                OnPropertyChanged("IdProvincia");
            }
        }

        private string siglaprovincia;

        public string SiglaProvincia
        {
            get { return siglaprovincia; }
            set { siglaprovincia = value; OnPropertyChanged("SiglaProvincia"); }
        }
        /// <summary>
        /// Decorrenza is a non-nullable DateTime, so an unassigned value is default(DateTime)
        /// rather than null, and the indexer treats that default as missing.
        /// </summary>
        private DateTime decorrenza;
        public DateTime Decorrenza 
        {
            get { return decorrenza; }
            set
            {
                decorrenza = value;
                OnPropertyChanged("Decorrenza");
            }
        }

        private int? idazienda;
        public int? IdAzienda 
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        private decimal valore;
        /// <summary>
        /// Valore carries digit attributes from Libreria, but the setter accepts any decimal.
        /// </summary>
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal Valore 
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Both checks run every time, so IsValid reflects both rules together while only the asked
        /// column receives bridator message.
        /// </summary>
        public string this[string columnName]
        {
            get 
            {
                // IsValid starts as true on each call, so a record that was invalid becomes valid
                // as soon as both fields are filled and any column is queried again.
                IsValid = true;
                string error = "Campo obbligatorio";
                string err = null;
                if (Decorrenza == default(DateTime))
                {
                    IsValid = false;
                    if (columnName == "Decorrenza") err = error;
                }

                // Only exactly zero fails, so a negative Valore passes. Example: with Decorrenza
                // set and Valore 0, asking for Decorrenza returns null, asking for Valore returns
                // the message, and IsValid is false after either query.
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore") err = error;
                }

                return err;
            }
        }
    }
}
