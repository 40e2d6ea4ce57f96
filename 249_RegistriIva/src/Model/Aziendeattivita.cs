using Libreria;
using System;
using System.Collections.ObjectModel;

namespace RegistriIva.Model
{
    /// <summary>
    /// Attività dell'azienda corrente, con i suoi dati annuali (RegistriIvaProvider.CaricaAttivita).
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
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }

    /// <summary>
    /// Dati di un esercizio dell'attività: regime, periodicità IVA e plafond.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Anno { get; set; }
        public string RegimeContabile { get; set; }
        public string PeriodicitaIva { get; set; }
        public string TipoCalcoloPlafond { get; set; }
        public decimal? PlafonAnnuo { get; set; }
    }
}
