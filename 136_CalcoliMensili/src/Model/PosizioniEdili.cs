/*
 * Pairs a position record with three decimal amounts. Only Posizione notifies when set; the three
 * amounts are auto-properties that start at 0 and raise nothing when assigned.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class PosizioniEdili : ZENRELORModel
    {
        private Aziendeenti posizione;

        public Aziendeenti Posizione
        {
            get { return this.posizione; }
            set { posizione = value; OnPropertyChanged(nameof(Posizione)); }
        }

        public decimal ImportoAzienda { get; set; }
        public decimal ImportoDipendenti { get; set; }
        public decimal ImportoAccantonamento { get; set; }

    }
}
