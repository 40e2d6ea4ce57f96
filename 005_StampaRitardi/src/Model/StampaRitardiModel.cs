using Libreria;
using System;

namespace StampaRitardi.Model
{
    /// <summary>Payment terms (a copy of the tipipagamenti row).</summary>
    public class Tipipagamenti
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>A company's bank account (a copy of the conticorrenti row), with its bank's name.</summary>
    public class Conticorrenti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string Iban { get; set; }
        public bool? swPredefinito { get; set; }
        public string Intestatario { get; set; }
        public string Swift { get; set; }
        public string Bic { get; set; }
        public string Banca { get; set; }
    }

    /// <summary>An e-mail account (a copy of the account row) and the technician whose address it is.</summary>
    public class Account
    {
        public int Id { get; set; }
        public string IndirizzoEmail { get; set; }
        public string Descrizione { get; set; }
        public bool? Predefinito { get; set; }
        public int? IdTecnico { get; set; }
    }

    /// <summary>A warehouse movement, with its agent only.</summary>
    public class MovimentiMagazzino
    {
        public int Id { get; set; }
        public int? IdAgente { get; set; }
    }

    /// <summary>A ledger entry with its VAT protocol ("15/2").</summary>
    public class PrimaNota
    {
        public int Id { get; set; }
        public string Protocollo { get; set; }
    }

    /// <summary>An activity of the current company.</summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>The letter's header and footer texts, kept in the parameter table (type RITARDI) by licence code.</summary>
    public class ValoriTesto
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        [OrdineClasse(Valore = 0)]
        public string Testata { get; set; }
        [OrdineClasse(Valore = 1)]
        public string Piede { get; set; }
    }

    /// <summary>Summary print: one row per customer/supplier and type.</summary>
    public class StampaSintetica
    {
        public int IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public string Tipo { get; set; }
        public int GiorniRitardo { get; set; }
        public int NumeroDocumenti { get; set; }
        public int MediaRitardo { get; set; }
        public decimal ImportoDaSaldare { get; set; }
    }

    /// <summary>Detailed print: one row per due date.</summary>
    public class StampaDettagliata
    {
        public int IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Tipo { get; set; }
        public decimal ImportoSospeso { get; set; }
        public DateTime DataScadenza { get; set; }
        public decimal ImportoScadenza { get; set; }
        public decimal ImportoSrenrilor { get; set; }
        public decimal ImportoDaSaldare { get; set; }
        public int GiorniRitardo { get; set; }
    }

    /// <summary>Late-interest print: one row per late payment.</summary>
    public class StampaInteressi
    {
        public int IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Tipo { get; set; }
        public DateTime DataScadenza { get; set; }
        public DateTime DataPagamento { get; set; }
        public decimal ImportoPagamento { get; set; }
        public int GiorniRitardo { get; set; }
        public decimal ImportoInteressi { get; set; }
    }

    /// <summary>A customer on the letters' selection page: its due dates and what it still owes.</summary>
    public class StampaLetteraClienti
    {
        public int IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public int NumeroScadenze { get; set; }
        public decimal ImportoDaSaldare { get; set; }
        public bool swStampa { get; set; }
    }

    /// <summary>A due date in a reminder letter or a statement of open items.</summary>
    public class StampaLettera
    {
        public int IdClifor { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime DataScadenza { get; set; }
        public decimal ImportoScadenza { get; set; }
        public decimal ImportoSrenrilor { get; set; }
        public decimal ImportoDaSaldare { get; set; }
        public bool swStampa { get; set; }
        public string TestoTestata { get; set; }
    }

    /// <summary>A line of the account check: a document, a payment or the amount carried forward.</summary>
    public class StampaVerifica
    {
        public int IdClifor { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime? DataOperazione { get; set; }
        public string DescrizioneOperazione { get; set; }
        public decimal? ImportoDare { get; set; }
        public decimal? ImportoAvere { get; set; }
        public bool swStampa { get; set; }
    }
}
