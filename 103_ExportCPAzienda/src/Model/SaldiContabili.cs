using Libreria;

namespace ExportCPAzienda.Model
{
    /// <summary>
    /// Account balance row deriving from ZENRELORModel, whose OnPropertyChanged each setter calls.
    /// Saldo is computed from Apertura, Dare and Avere, so each of those setters also raises a
    /// change for Saldo.
    /// </summary>
    public class SaldiContabili : ZENRELORModel
    {
        [OrdineClasse(Valore = 1)]
        public int? IdAttivita { get; set; }
        [OrdineClasse(Valore = 2)]
        public int Esercizio { get; set; }
        [OrdineClasse(Valore = 3)]
        public string TipoConto { get; set; }
        [OrdineClasse(Valore = 4)]
        public int IdConto { get; set; }

        /// <summary>
        /// Apertura, Dare and Avere carry no OrdineClasse Valore, while the other properties run 1
        /// to 7.
        /// </summary>
        private decimal apertura;
        public decimal Apertura
        {
            get
            {
                return apertura;
            }
            set
            {
                apertura = value;
                OnPropertyChanged("Apertura");
                OnPropertyChanged("Saldo");
            }
        }

        private decimal dare;
        public decimal Dare
        {
            get
            {
                return dare;
            }
            set
            {
                dare = value;
                OnPropertyChanged("Dare");
                OnPropertyChanged("Saldo");
            }
        }

        private decimal avere;
        public decimal Avere
        {
            get
            {
                return avere;
            }
            set
            {
                avere = value;
                OnPropertyChanged("Avere");
                OnPropertyChanged("Saldo");
            }
        }

        private decimal saldo;
        [OrdineClasse(Valore = 5)]
        public decimal Saldo
        {
            get
            {
                // Every read recomputes apertura + dare - avere and stores it in saldo, so with
                // Apertura 100, Dare 50 and Avere 30 the result is 120 whatever was last assigned
                // to Saldo.
                saldo = apertura + dare - avere;
                return saldo;
            }
            set
            {
                saldo = value;
                OnPropertyChanged("Saldo");
            }
        }
        [OrdineClasse(Valore = 6)]
        public int Codice { get; set; }
        [OrdineClasse(Valore = 7)]
        public string Descrizione { get; set; }
    }
}
