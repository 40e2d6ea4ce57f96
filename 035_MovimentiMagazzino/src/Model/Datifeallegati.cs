/*
 * Bindable holder for one Allegato string; its setter raises the base class's change notification
 * under the name Allegato.
 */
using Libreria;

namespace MovimentiMagazzino.Model
{
    public class Datifeallegati : ZENRELORModel
    {
        private string allegato;
        public string Allegato
        {
            get
            { return allegato; }
            set
            {
                allegato = value;
                OnPropertyChanged("Allegato");
            }
        }
    }
}
