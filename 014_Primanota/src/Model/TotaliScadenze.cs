/*
 * Keeps totals for a Fornitore side and a Cliente side, each made of an amount and an Abbuono, and
 * derives the side sums and Saldo in getters. Setting a Fornitore input also notifies Fornitore
 * and Saldo; setting a Cliente input also notifies Cliente.
 */
using Libreria;

namespace Primanota.Model
{
	public class TotaliScadenze : ZENRELORModel
	{
        private decimal fornitoreimporto;
        private decimal fornitoreabbuono;
        private decimal fornitore;
        private decimal clienteimporto;
        private decimal clienteabbuono;
        private decimal cliente;
        private decimal saldo;
        private decimal residuo;

        /// <summary>
        /// Raising the derived names makes bound readers fetch Fornitore and Saldo again, and those
        /// getters recompute them.
        /// </summary>
        public decimal FornitoreImporto { get { return fornitoreimporto; } set { fornitoreimporto = value; OnPropertyChanged("FornitoreImporto"); OnPropertyChanged("Fornitore"); OnPropertyChanged("Saldo"); } }
        public decimal FornitoreAbbuono { get { return fornitoreabbuono; } set { fornitoreabbuono = value; OnPropertyChanged("FornitoreAbbuono"); OnPropertyChanged("Fornitore"); OnPropertyChanged("Saldo"); } }
        /// <summary>
        /// The getter recomputes the sum and overwrites the field on every read, so a value passed
        /// to the setter is lost at the next read.
        /// </summary>
        public decimal Fornitore { get { fornitore = FornitoreImporto + FornitoreAbbuono; return fornitore; } set { fornitore = value; OnPropertyChanged("Fornitore"); } }

        public decimal ClienteImporto { get { return clienteimporto; } set { clienteimporto = value; OnPropertyChanged("ClienteImporto"); OnPropertyChanged("Cliente"); } }
        public decimal ClienteAbbuono { get { return clienteabbuono; } set { clienteabbuono = value; OnPropertyChanged("ClienteAbbuono"); OnPropertyChanged("Cliente"); } }
        public decimal Cliente { get { cliente = ClienteImporto + ClienteAbbuono; return cliente; } set { cliente = value; OnPropertyChanged("Cliente"); } }

        /// <summary>
        /// Example: FornitoreImporto 100, FornitoreAbbuono 5, ClienteImporto 60 and ClienteAbbuono
        /// 3 give Fornitore 105, Cliente 63 and Saldo 105 − 63 + (3 − 5) = 40. The Abbuono terms
        /// cancel, so Saldo always equals FornitoreImporto − ClienteImporto.
        /// </summary>
        public decimal Saldo { get { saldo = Fornitore - Cliente + (ClienteAbbuono - FornitoreAbbuono); return saldo; } set { saldo = value; OnPropertyChanged("Saldo"); } }
        /// <summary>
        /// Not derived: it returns whatever was last set.
        /// </summary>
        public decimal Residuo { get { return residuo; } set { residuo = value; OnPropertyChanged("Residuo"); } }
    }
}
