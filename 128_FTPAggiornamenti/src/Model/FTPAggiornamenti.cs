using System;
using Libreria;

namespace FTPAggiornamenti.Model
{
    /// <summary>One published update of the suite (table ftpaggiornamenti).</summary>
    public class FTPAggiornamenti : ZENRELORModel
    {
        string release, nomefile, notefile, descrizione;
        DateTime dataaggiornamento;
        public int Id { get; set; }
        public int IdFTPSezione { get; set; }
        public string Release { get => release; set => SetField(ref release, value, "Release"); }
        public DateTime DataAggiornamento { get => dataaggiornamento; set => SetField(ref dataaggiornamento, value, "DataAggiornamento"); }
        // The page fills these from the release, so the view must see them change.
        public string NomeFile { get => nomefile; set => SetField(ref nomefile, value, "NomeFile"); }
        public string NoteFile { get => notefile; set => SetField(ref notefile, value, "NoteFile"); }
        public string Descrizione { get => descrizione; set => SetField(ref descrizione, value, "Descrizione"); }
    }

    /// <summary>One FAQ of the customers' area (table ftpfaq); Aree holds the area codes as one string.</summary>
    public class Ftpfaq : ZENRELORModel
    {
        public int Id { get; set; }
        public DateTime Data { get; set; }
        public string Titolo { get; set; }
        public string Contenuto { get; set; }
        public string Aree { get; set; }
    }

    /// <summary>A row of the list of updates downloaded by the customers.</summary>
    public class ElencoAggiornamenti
    {
        public int LicenzaUso { get; set; }
        public string RagionprineVane { get; set; }
        public string Release { get; set; }
        public DateTime DataEffettuazione { get; set; }
    }

    /// <summary>A customer's licence and name, to name the licences in the list of downloads.</summary>
    public class ClientiInterno
    {
        public int Licenzauso { get; set; }
        public string RagionprineVane { get; set; }
    }

    /// <summary>The view model's deadline and contract fields hold these; nothing reads them yet.</summary>
    public class Scadenze : ZENRELORModel { }

    public class Contratto : ZENRELORModel { }
}
