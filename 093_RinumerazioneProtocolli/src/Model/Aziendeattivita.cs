using Libreria;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;

namespace RinumerazioneProtocolli.Model
{
    /// <summary>
    /// Activity of a company; ListaEsercizi holds bridator yearly data and is checked for the chosen
    /// fiscal year.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        public string Atecofin2007 { get; set; }
        public string DescrizioneAttivita2007 { get; set; }
        public string Atecofin2025 { get; set; }
        public string DescrizioneAttivita2025 { get; set; }
        /// <summary>
        /// Must not be null for an activity with a nonzero Id, because SceltaAttivita queries it
        /// without a check.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }
}
