/*
 * Employee entry with relationship ids, name, number and hire date. Only DataLicenziamento raises
 * OnPropertyChanged, so a view bound to the other auto-properties does not refresh when they
 * change after binding.
 */
using System;
using Libreria;

namespace AutorizzazioniCIG.Model
{
    public class Dipendenti : ZENRELORModel
    {
        public int IdRapportoLavoroVarianti { get; set; }
        public int IdRapportoLavoro { get; set; }
        public string Nome { get; set; }
        public int Matricola { get; set; }
        public DateTime DataAssunzione { get; set; }

        /// <summary>
        /// Null means no dismissal date has been recorded. Setting it, even to the same value,
        /// raises the notification.
        /// </summary>
        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento
        {
            get
            {
                return datalicenziamento;
            }

            set
            {
                datalicenziamento = value;
                this.OnPropertyChanged("DataLicenziamento");
            }
        }

        public Dipendenti() : base()
        {

        }
    }
}
