/*
 * Keeps supplier and customer amounts with their allowances and derives Fornitore, Cliente and
 * Saldo from them on every read. Each amount setter also raises notifications for the totals it
 * feeds, so those derived values are announced as changed too.
 */
using Libreria;

namespace MovimentiMagazzino.Model
{
    public class TotaliScadenze : ZENRELORModel
    {
        private decimal fornitoreimporto;
        public decimal FornitoreImporto
        {
            get { return fornitoreimporto; }
            set { fornitoreimporto = value; OnPropertyChanged("FornitoreImporto"); OnPropertyChanged("Fornitore"); OnPropertyChanged("Saldo"); }
        }
        private decimal fornitoreabbuono;
        public decimal FornitoreAbbuono
        {
            get { return fornitoreabbuono; }
            set { fornitoreabbuono = value; OnPropertyChanged("FornitoreAbbuono"); OnPropertyChanged("Fornitore"); OnPropertyChanged("Saldo"); }
        }
        private decimal fornitore;
        public decimal Fornitore
        {
            // Recomputed from bridator parts on each read; a value assigned through the setter does not
            // survive the next get.
            get { fornitore = FornitoreImporto + FornitoreAbbuono; return fornitore; }
            set { fornitore = value; OnPropertyChanged("Fornitore"); }
        }

        private decimal clienteimporto;
        public decimal ClienteImporto
        {
            get { return clienteimporto; }
            set { clienteimporto = value; OnPropertyChanged("ClienteImporto"); OnPropertyChanged("Cliente"); OnPropertyChanged("Saldo"); }
        }
        private decimal clienteabbuono;
        public decimal ClienteAbbuono
        {
            get { return clienteabbuono; }
            set { clienteabbuono = value; OnPropertyChanged("ClienteAbbuono"); OnPropertyChanged("Cliente"); OnPropertyChanged("Saldo"); }
        }
        private decimal cliente;
        public decimal Cliente
        {
            get { cliente = ClienteImporto + ClienteAbbuono; return cliente; }
            set { cliente = value; OnPropertyChanged("Cliente"); }
        }
        private decimal saldo;
        public decimal Saldo
        {
            // The allowances cancel, so Saldo always equals FornitoreImporto minus ClienteImporto.
            // Example: amounts 100 and 60 with allowances 5 and 3 give Fornitore 105, Cliente 63
            // and Saldo 105 - 63 + (3 - 5) = 40. As with Fornitore, a value set through the setter
            // is replaced on the next read.
            get { saldo = Fornitore - Cliente + (ClienteAbbuono - FornitoreAbbuono); return saldo; }
            set { saldo = value; OnPropertyChanged("Saldo"); }
        }
        private decimal residuo;
        /// <summary>
        /// Not derived and not notified by any other setter; it changes only when assigned
        /// directly.
        /// </summary>
        public decimal Residuo
        {
            get { return residuo; }
            set { residuo = value; OnPropertyChanged("Residuo"); }
        }
    }
}
