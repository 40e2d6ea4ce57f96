/*
 * Holds one label-and-number line of the summary; Valore is a nullable int, so an absent figure
 * stays null rather than 0, and both setters notify by property name.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class RiepilogoTassasoggiornoRiepilogo : ZENRELORModel
    {
        private string descrizione;
        private int? valore;

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public int? Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }
    }


}
