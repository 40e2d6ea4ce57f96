using Libreria;
using System;
using System.Collections.ObjectModel;

namespace Primanota.Model
{
    /// <summary>
    /// Business activity of a company, with bridator yearly data held in ListaEsercizi.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public Int32 Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        public Int32? CespitiGruppo { get; set; }
        public Int32? CespitiSpecie { get; set; }
        /// <summary>
        /// May be null until it is loaded; callers should check before iterating.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }
}
