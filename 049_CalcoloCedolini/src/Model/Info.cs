/*
 * Pairs a Descrizione text with a decimal Valore; Valore is not nullable, so it reads 0 until set,
 * and each setter calls OnPropertyChanged with its own name.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Info : ZENRELORModel
    {
        #region Dichiarazioni

        private string descrizione;
        private decimal valore;

        #endregion

        #region Proprieta

        public string Descrizione
        {
            get { return descrizione; }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public decimal Valore
        {
            get { return valore; }

            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }

        #endregion
    }       
}
