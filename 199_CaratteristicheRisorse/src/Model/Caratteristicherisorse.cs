/*
 * Holds one resource characteristic, an Id and a Descrizione, and raises OnPropertyChanged with
 * the property's name on every set so bound controls refresh.
 */
using Libreria;

namespace CaratteristicheRisorse.Model
{
    public class Caratteristicherisorse : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string descrizione;
        /// <summary>
        /// Marks the description with LunghezzaMax(50), the same value the attribute carries.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
    }
}
