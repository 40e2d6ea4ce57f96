/*
 * Bindable model for one grouping row. It links the tagliecoloritb row identified by
 * IdTaglieColoriTb to the row whose Id is CodiceTaglieColoriTb, and also carries that second row's
 * Codice and Descrizione for display. Each setter raises OnPropertyChanged with the property's
 * name. The IDataErrorInfo indexer validates the link and updates the IsValid flag inherited from
 * ZENRELORModel.
 */
using Libreria;
using System.ComponentModel;

namespace TaglieColoriTb.Model
{
    public class TaglieColoriRaggruppamenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int idtagliecoloritb;
        public int IdTaglieColoriTb
        {
            get => idtagliecoloritb;
            set
            {
                idtagliecoloritb = value;
                OnPropertyChanged("IdTaglieColoriTb");
            }
        }
        /// <summary>
        /// Holds the Id of the tagliecoloritb row this grouping points at, matched against Id in
        /// the provider's join, not that row's Codice text. A value of 0 counts as not chosen.
        /// </summary>
        private int codicetagliecoloritb;
        [LunghezzaMax(10)]
        public int CodiceTaglieColoriTb
        {
            get => codicetagliecoloritb;
            set
            {
                codicetagliecoloritb = value;
                OnPropertyChanged("CodiceTaglieColoriTb");
            }
        }
        string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        string descrizione;
        [LunghezzaMax(10)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// Always null, so errors are reported only per column through the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Validation runs on every lookup, whatever columnName is asked for. IsValid is reset to
        /// true, then set false when CodiceTaglieColoriTb is 0. The message is returned only for
        /// the column CodiceTaglieColoriTb, so with 0 a query for "Codice" returns null yet still
        /// leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Messaggio = "Campo obbligatorio";
                string Risultato = null;
                if (this.CodiceTaglieColoriTb == 0)
                {
                    IsValid = false;
                    if (columnName == "CodiceTaglieColoriTb")
                        Risultato = Messaggio;
                }
                return Risultato;
            }
        }

    }
}
