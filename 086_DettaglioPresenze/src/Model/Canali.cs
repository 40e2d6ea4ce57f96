using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Reflection.Metadata.Ecma335;

namespace DettaglioPresenze.Model
{
    using System;
    
    /// <summary>
    /// Sales channel or market entry; the detail report uses it both for the channel and the market
    /// filter. It reports bridator own validity through IsValid while the binding asks about each
    /// column.
    /// </summary>
    public class Canali: ZENRELORModel, IDataErrorInfo
    {
        // ****************************************************
        // PROPERTIES
        // ****************************************************
        private int id;
        private string descrizione;
        private string tipo;

        public int Id
        {
            get { return id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }



        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { this.descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { this.tipo = value; OnPropertyChanged("Tipo"); }
        }


        // **********************************************
        // IDataErrorInfo
        // **********************************************
        #region IDataErrorInfo Members

        public string Error
        {
            get { return null; }
        }

        // riconosce nel nome in ingresso che colonna è 
        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed from every rule on each call, whatever column is asked, so
                // it reflects the whole object, not just the column named.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (String.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    // An empty Descrizione makes the object invalid for every column, but the
                    // message is returned only when the binding asks about Descrizione itself.
                    if (columnName == "Descrizione")
                        result = msg;
                }

                // Checked even when the Descrizione check already failed, so IsValid stays false
                // if either field is empty or null.
                if (String.IsNullOrEmpty(this.Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        result = msg;
                }

                return result;

            }
        }

        #endregion
    }
    

}
