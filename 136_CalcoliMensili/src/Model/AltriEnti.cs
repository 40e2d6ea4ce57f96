/*
 * Holds one withholding definition together with three decimal amounts: the company share, the
 * employee share and a total. Each setter stores its value and then calls OnPropertyChanged with
 * the property name, so bound views see every assignment.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class AltriEnti : ZENRELORModel
    {
        private Ritenuteenti ente;

        public Ritenuteenti Ente
        {
            get { return this.ente; }
            set { this.ente = value; OnPropertyChanged(nameof(Ente)); }
        }

        private decimal importoazienda;
        public decimal ImportoAzienda
        {
            get { return this.importoazienda; }
            set { this.importoazienda = value; OnPropertyChanged(nameof(ImportoAzienda)); }
        }

        private decimal importodipendenti;
        public decimal ImportoDipendenti
        {
            get { return this.importodipendenti; }
            set { this.importodipendenti = value; OnPropertyChanged(nameof(ImportoDipendenti)); }
        }

        /// <summary>
        /// ImportoTotale is stored, not computed. Nothing here adds the two shares into it, so it
        /// changes only when it is assigned.
        /// </summary>
        private decimal importototale;

        public decimal ImportoTotale
        {
            get { return this.importototale; }
            set { this.importototale = value; OnPropertyChanged(nameof(ImportoTotale)); }
        }


    }
}
