/*
 * Bindable total line holding a code id, Codice and Descrizione strings, and a decimal Valore.
 * Each setter stores the value, then calls the inherited OnPropertyChanged.
 */
using Libreria;

namespace Presenze.Model
{
    public class PresenzeTotali : ZENRELORModel
    {
        /// <summary>
        /// IdPresenzecodici is a non-nullable int, and nothing ties Codice or Descrizione to it.
        /// All three are set independently.
        /// </summary>
        private int idpresenzecodici;
        public int IdPresenzecodici
        {
            get { return idpresenzecodici; }
            set { idpresenzecodici = value; OnPropertyChanged(nameof(IdPresenzecodici)); }
        }

        private string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        private decimal valore;
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }
    }
}
