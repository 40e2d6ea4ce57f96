using System;
using System.Collections.ObjectModel;

namespace RateiRisconti.Model
{
    /// <summary>
    /// An accounting activity of the company, with its yearly data in ListaEsercizi; Id 0 is the
    /// blank choice (all activities).
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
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
    /// One line of the printed list: a computed accrual or deferral with its document and account.
    /// </summary>
    public class ListaStampa
    {
        public string Tipo { get; set; }
        public string AttivoPassivo { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string RagionprineVane { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal ImportoDocumento { get; set; }
        public decimal Importo { get; set; }
        public string DescrizioneConto { get; set; }
    }
}
