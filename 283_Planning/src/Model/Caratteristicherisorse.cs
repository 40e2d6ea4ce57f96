/*
 * Describes one resource feature that can be ticked. Only Selezionato reports its changes through
 * the inherited OnPropertyChanged; Id and Descrizione do not.
 */
using Libreria;

namespace Planning.Model
{
    public class Caratteristicherisorse : ZENRELORModel
    {
        public int Id { get; set; }

        public string? Descrizione { get; set; }

        private bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged(nameof(Selezionato));
            }
        }


    }
}
