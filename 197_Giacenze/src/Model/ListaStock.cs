/*
 * Bindable record for a stock list row: item id, code, producer, description, unit of measure and
 * stock quantity. Unlike the under-stock row it has no depot id, and it neither validates nor
 * derives any value.
 */
namespace Giacenze.Model
{
    /// <summary>
    /// Stock list row; every setter raises change notification under bridator own property name.
    /// </summary>
    public class ListaStock : Libreria.ZENRELORModel
    {
        #region Dichiarazione variabili
        private int id;
        /// <summary>
        /// Kept apart from Id; nothing here ties the two together.
        /// </summary>
        private int idarticolo;
        private string codice;
        private string produttore;
        private string descrizione;
        private string unitamisura;
        /// <summary>
        /// Nullable, so a row can show no stock quantity rather than zero.
        /// </summary>
        private decimal? stockquantita;
        #endregion

        #region Proprietà pubbliche

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The literal names must stay equal to the property names; a mismatch leaves the
                // bound field stale.
                OnPropertyChanged("Id");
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

        public decimal? StockQuantita
        {
            get { return stockquantita; }
            set
            {
                stockquantita = value;
                OnPropertyChanged("StockQuantita");
            }
        }

        #endregion
    }
}
