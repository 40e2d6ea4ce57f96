/*
 * Describes one activity of a company. It holds a byte code, a description, start and end dates,
 * the activity classification in both its 2007 and 2025 form with matching descriptions, a region,
 * and the per-year rows in ListaEsercizi.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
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

        public short IdRegione { get; set; }

        public ObservableCollection<Aziendeattivitadatiannuali>? ListaEsercizi { get; set; }
	}
}
