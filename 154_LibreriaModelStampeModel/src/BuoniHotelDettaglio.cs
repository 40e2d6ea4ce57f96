/*
 * One row of a hotel voucher, held in BuoniHotel.BuoniHotelDettaglio; each setter stores its value
 * and calls OnPropertyChanged with the property name.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    public class BuoniHotelDettaglio : ZENRELORModel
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
        /// Stored, not computed: changing Quantita or Prezzo leaves it untouched, so with Quantita
        /// 2 and Prezzo 15.50 the caller has to set 31.00 here itself for the row to show that
        /// product.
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
        /// Non-nullable, so an unset row discount reads as 0.
        /// </summary>
        private decimal sconto;
        public decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
            }
        }
    }
}
