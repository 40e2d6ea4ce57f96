/*
 * Data model for one producer record, with change notification for each property and length or
 * digit limits declared through attributes. Validation runs through the IDataErrorInfo indexer:
 * each lookup checks both required fields, updates the shared IsValid flag and returns a message
 * only for the column being asked about.
 */
using LibreriaMagazzino.Model;

namespace Produttori.Model
{
    public class Produttori : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private short id;
        private string codice;
        private string descrizione;
        private int? idfornitoreabituale;
        private string fornitoreabituale;
        private byte? prefissobarcodetagliecolori;
        private string sigla;

        public short Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        [Libreria.LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        [Libreria.LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdFornitoreAbituale { get { return idfornitoreabituale; } set { idfornitoreabituale = value; OnPropertyChanged("IdFornitoreAbituale"); } }
        public string FornitoreAbituale { get { return fornitoreabituale; } set { fornitoreabituale = value; OnPropertyChanged("FornitoreAbituale"); } }
        [Libreria.CifreIntere(2)]
        public byte? PrefissoBarCodeTaglieColori { get { return prefissobarcodetagliecolori; } set { prefissobarcodetagliecolori = value; OnPropertyChanged("PrefissoBarCodeTaglieColori"); } }
        [Libreria.LunghezzaMax(5)]
        public string Sigla { get { return sigla; } set { sigla = value; OnPropertyChanged("Sigla"); } }


        //IDataErrorInfo Interface
        #region IDataErrorInfo Members

        public string Error
        {
            // Returns null on every read, so there is never an object-level error and all messages
            // come from the indexer.
            get { return null; }
        }

        /// <summary>
        /// Checks Codice and Descrizione on every call, whichever column is asked for. With Codice
        /// empty and Descrizione filled, a lookup for "Descrizione" returns null but still leaves
        /// IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that a record which has been corrected becomes valid again; the
                // save command's can-execute check reads this flag.
                IsValid = true;

                string risultato = "Campo obbligatorio";
                string Messaggio = null;

                if (string.IsNullOrEmpty(this.Codice))
                {
                    IsValid = false;

                    if (columnName == "Codice")
                        Messaggio = risultato;
                }

                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;

                    if (columnName == "Descrizione")
                        Messaggio = risultato;
                }

                return Messaggio;
            }
        }

        #endregion
    }
}
