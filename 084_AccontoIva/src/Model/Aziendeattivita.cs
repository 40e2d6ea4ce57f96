/*
 * Describes one activity of a company: a numeric code, its start and end dates, two pairs of
 * classification codes with their descriptions, and its list of per-year records. The advance view
 * model looks up those records by year.
 */
using System;
using System.Collections.ObjectModel;

namespace AccontoIva.Model
{
    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        public int Id { get; set; }

        /// <summary>
        /// When the current activity has Id 0, the view model sorts the other activities by this
        /// code and uses the lowest one.
        /// </summary>
        public byte Codice { get; set; }
        public string? Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }

        public string? Atecofin2007 { get; set; }
        public string? Atecofin2025 { get; set; }
        public string? DescrizioneAttivita2007 { get; set; } 
        public string? DescrizioneAttivita2025 { get; set; }

        /// <summary>
        /// The view model looks up entries here by Anno, for both the advance year and the year
        /// before.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi  { get; set; }


    }
}
