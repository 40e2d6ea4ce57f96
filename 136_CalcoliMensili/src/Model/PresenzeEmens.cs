/*
 * Describes one day for the Emens data: its date, whether it was worked, whether it was paid, a
 * decimal value and an optional attendance code id. Each property notifies through
 * OnPropertyChanged when set.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class PresenzeEmens:ZENRELORModel
    {
        private DateTime data;

        public DateTime Data
        {
            get { return this.data; }
            set { this.data = value; OnPropertyChanged(nameof(Data)); }
        }

        private bool swlavorato;

        public bool swLavorato
        {
            get { return this.swlavorato; }
            set { this.swlavorato = value; OnPropertyChanged(nameof(swLavorato)); }
        }

        private bool swretribuito;

        public bool swRetribuito
        {
            get { return this.swretribuito; }
            set { this.swretribuito = value; OnPropertyChanged(nameof(swRetribuito)); }
        }

        private decimal valore;

        public decimal Valore
        {
            get { return this.valore; }
            set { this.valore = value; OnPropertyChanged(nameof(Valore)); }
        }

        /// <summary>
        /// The explicit = null matches the default for int?, so a new day has no attendance code
        /// until one is assigned.
        /// </summary>
        private int? idcodicepresenza = null;

        public int? IdCodicePresenza
        {
            get { return this.idcodicepresenza; }
            set { this.idcodicepresenza = value; OnPropertyChanged(nameof(IdCodicePresenza)); }
        }

    }
}
