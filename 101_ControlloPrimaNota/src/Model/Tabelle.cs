using System;
using System.Collections.ObjectModel;

namespace ControlloPrimaNota.Model
{
    /// <summary>
    /// An accounting activity of the company, with its yearly data in ListaEsercizi.
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; } = new ObservableCollection<Aziendeattivitadatiannuali>();
    }

    /// <summary>
    /// The data of one fiscal year (Anno) of an activity.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
    }

    /// <summary>
    /// A VAT row of an entry with its protocols; RegistroIVA and Sezionale are those of the entry's causale.
    /// </summary>
    public class PrimaNotaIva
    {
        public int IdPrimaNota { get; set; }
        public int? IdCausaleContabile { get; set; }
        public string RegistroIVA { get; set; }
        public int Sezionale { get; set; }
        public int? ProtocolloIva { get; set; }
        public int? ProtocolloIvaBis { get; set; }
        public int? ProtocolloCEEIva { get; set; }
        public int? ProtocolloCEEIvaBis { get; set; }
    }

    /// <summary>
    /// One fault found by the check; IdPrimaNota is 0 when it is tied to no entry.
    /// </summary>
    public class ListaErrori
    {
        public int IdPrimaNota { get; set; }
        public DateTime? DataRegistrazione { get; set; }
        public int? NumeroRegistrazione { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Causale { get; set; }
        public string DescrizioneErrore { get; set; }
        public decimal? Importo1 { get; set; }
        public decimal? Importo2 { get; set; }
        public decimal? Sbilancio { get; set; }
        public decimal? Differenza { get; set; }
    }
}
