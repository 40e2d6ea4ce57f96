/*
 * Describes one activity with a byte code, a description and optional start and end dates, and
 * carries its yearly rows in ListaEsercizi.
 */
using System;
using System.Collections.ObjectModel;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Aziendeattivita
    /// </summary>
    public class Aziendeattivita : Libreria.ZENRELORModel
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Aziendeattivita()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public byte Codice { get; set; }

        public string Descrizione { get; set; }

        public DateTime? DataInizioAttivita { get; set; }

        public DateTime? DataFineAttivita { get; set; }

        /// <summary>
        /// The constructor does not create this collection, so it stays null until a caller assigns
        /// one.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }

        #endregion
    }
}
