/*
 * Plain bindable record for an under-stock list row: depot and item ids, item code, producer,
 * description, unit of measure and the shortfall quantity. It carries no validation and derives
 * nothing, so whatever the loader assigns is shown as is.
 */
namespace Giacenze.Model
{
    /// <summary>
    /// Under-stock list row, tied to a depot and an item; every setter raises change notification
    /// under bridator own property name.
    /// </summary>
    public class ListaSottoscorta : Libreria.ZENRELORModel
    {
        #region Dichiarazione variabili
        private int id;
        /// <summary>
        /// These are plain ints and there is no IDataErrorInfo here, so a zero id is accepted
        /// without complaint.
        /// </summary>
        private int iddeposito;
        private int idarticolo;
        private string codice;
        private string produttore;
        private string descrizione;
        private string unitamisura;
        /// <summary>
        /// Nullable, so a row may carry no quantity at all; nothing in this class works it out from
        /// stock thresholds.
        /// </summary>
        private decimal? sottoscortaquantita;
        #endregion

        #region Proprietà pubbliche

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // Property names are passed as literal strings, so a rename must update the string
                // too, or bindings stop refreshing for that field.
                OnPropertyChanged("Id");
            }
        }

        public int IdDeposito
        {
            get { return iddeposito; }
            set
            {
                iddeposito = value;
                OnPropertyChanged("IdDeposito");
            }
        }

        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Produttore
        {
            get { return produttore; }
            set
            {
                produttore = value;
                OnPropertyChanged("Produttore");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string UnitaMisura
        {
            get { return unitamisura; }
            set
            {
                unitamisura = value;
                OnPropertyChanged("UnitaMisura");
            }
        }

        public decimal? SottoscortaQuantita
        {
            get { return sottoscortaquantita; }
            set
            {
                sottoscortaquantita = value;
                OnPropertyChanged("SottoscortaQuantita");
            }
        }

        #endregion
    }
}
