/*
 * Pairs a position record with an amount, two pensioner withholdings and a collection of
 * Cedolinienti. Posizione and Cedoenti notify when assigned, while the three decimals are
 * auto-properties without notification.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    public class PosizioniEnpals : ZENRELORModel
    {
        private Aziendeenti posizione;

        public Aziendeenti Posizione
        {
            get { return this.posizione; }
            set { posizione = value; OnPropertyChanged(nameof(Posizione)); }
        }

        public decimal Importo { get; set; }
        public decimal RitenutaPensionatiLs { get; set; }
        public decimal RitenutaPensionatiSp { get; set; }

        private ObservableCollection<Cedolinienti> cedoenti;

        public ObservableCollection<Cedolinienti> Cedoenti
        {
            get { return this.cedoenti; }
            set { this.cedoenti = value; OnPropertyChanged(nameof(Cedoenti)); }
        }

        /// <summary>
        /// The three totals are set to zero explicitly, which decimal already defaults to. Cedoenti
        /// is not initialized, so it stays null until assigned.
        /// </summary>
        public PosizioniEnpals()
        {
            this.Importo = decimal.Zero;
            this.RitenutaPensionatiLs = decimal.Zero;
            this.RitenutaPensionatiSp = decimal.Zero;
        }
    }
}
