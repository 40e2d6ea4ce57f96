/*
 * Wraps a ListaArticoli item with a selection flag, filling a new instance from the given element
 * through GestioneDB.CopiaProprieta.
 */
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaMagazzino;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    public class ArticoliAccorpabili : ListaArticoli
    {
        #region declarations

        private bool selezionato;

        #endregion

        #region Metodi
        /// <summary>
        /// Costruttore della classe ArticoliAccorpabili
        /// </summary>

        public ArticoliAccorpabili(ListaArticoli elemento)
        {
            GestioneDB.CopiaProprieta(elemento, this);
            // Every new wrapper starts unselected.
            Selezionato = false;
        }

        #endregion

        #region Properties
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                // Raises the change notification under the literal name Selezionato, which must
                // match the property for bindings to refresh.
                OnPropertyChanged("Selezionato");
            }
        }
        #endregion
    }
}
