using System;
using System.Collections.ObjectModel;

namespace InvioDatiFatture.Model
{
    /// <summary>
    /// An activity of the current company with its yearly data (the VAT regime of the year).
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }

    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public string RegimeIVA { get; set; }
    }

    /// <summary>
    /// The company's legal representative, who signs the file as its declarant.
    /// </summary>
    public class Aziendecarichprinevani
    {
        public int Id { get; set; }
        public byte Carica { get; set; }
        public GestioneAnagrafica.Model.Anagrafica AnagraficaRappresentante { get; set; }
    }

    /// <summary>
    /// The firm that sends the file for the company (an intermediary); the first of the list is
    /// empty.
    /// </summary>
    public class Studio
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
    }

    /// <summary>
    /// A foreign country of the year, with its EU code when it is a member state.
    /// </summary>
    public class ComuniAnno
    {
        public int Anno { get; set; }
        public string CodiceCatastale { get; set; }
        public string Descrizione { get; set; }
        public string CodiceIntra { get; set; }
    }

    /// <summary>
    /// A summary row of a document of the file, for the list of the period's documents.
    /// </summary>
    public class ElencoDocumenti
    {
        public int NumeroRigo { get; set; }
        public DateTime? DataRegistrazione { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string TipoDocumento { get; set; }
        public string DescrizionePartita { get; set; }
        public decimal Imponibile { get; set; }
        public decimal Imposta { get; set; }
        public string Aliquota { get; set; }
        public string Natura { get; set; }
        public decimal Detraibilita { get; set; }
        public string Esigibilita { get; set; }
    }

    /// <summary>
    /// A row of the print of the errors: a heading (description only) or a code found wrong.
    /// </summary>
    public class ElencoMessaggi
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
