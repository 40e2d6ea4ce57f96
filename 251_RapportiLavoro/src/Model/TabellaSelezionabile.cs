using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// A table row with a check flag for multi-select lists.
    /// </summary>
    public class TabellaSelezionabile : Tabelle
    {
        private bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        /// <summary>
        /// Copies the properties of originale onto this instance, so edits to the copy do not go
        /// through originale's own properties. Rows always start unselected.
        /// </summary>
        public TabellaSelezionabile(Tabelle originale) 
        {
            GestioneDB.CopiaProprieta<Tabelle, TabellaSelezionabile>(originale, this);
            Selezionato = false; 
        }

        /// <summary>
        /// Parameterless constructor for code that builds the object itself; Selezionato keeps bridator
        /// default of false.
        /// </summary>
        public TabellaSelezionabile()
        {
        }
    }
}
