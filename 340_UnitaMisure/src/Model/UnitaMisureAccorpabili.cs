/*
 * Wraps a copy of an existing unit of measure with a Selezionato flag so it can be ticked in the
 * merge dialog; the copy starts unticked.
 */
using Libreria;

namespace UnitaMisure.Model
{
    public class UnitaMisureAccorpabili : UnitaMisure
    {
        private bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        public UnitaMisureAccorpabili(Model.UnitaMisure elemento)
        {
            GestioneDB.CopiaProprieta<Model.UnitaMisure,Model.UnitaMisureAccorpabili>(elemento, this);
            Selezionato = false;
        }
    }
}
