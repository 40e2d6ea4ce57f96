/*
 * One line of a restaurant order, held in ComandaRistorante.ComandaRistoranteDettaglio, with
 * quantity, item text, unit and total price, a product group id and a position; the setters only
 * store and notify.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    public class ComandaRistoranteDettaglio : ZENRELORModel
    {
        private decimal quantita;
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        private string servizio;
        public string Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }

        private decimal prezzo;
        public decimal Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }

        /// <summary>
        /// Not derived from Quantita and Prezzo; the caller sets it.
        /// </summary>
        private decimal totaleprezzo;
        public decimal TotalePrezzo
        {
            get { return totaleprezzo; }
            set
            {
                totaleprezzo = value;
                OnPropertyChanged("TotalePrezzo");
            }
        }

        /// <summary>
        /// The property and its notification string both use the spelling IdGrupppoMerceologico, so
        /// bindings must use that exact name; the backing field's different spelling has no effect
        /// on them.
        /// </summary>
        private int idgruppomerceologico;
        public int IdGrupppoMerceologico  
        {
            get { return idgruppomerceologico; }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGrupppoMerceologico");
            }
        }

        /// <summary>
        /// Plain int defaulting to 0; nothing here sorts the collection by it.
        /// </summary>
        private int ordine;
        public int Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");
            }
        }
    }
}
