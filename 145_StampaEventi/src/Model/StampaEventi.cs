using System;

namespace StampaEventi.Model
{
    /// <summary>
    /// Print filter: company, optional activity and the inclusive date range built by the view
    /// model.
    /// </summary>
    public class StampaEventi
    {
        public int IdAzienda { get; set; }
        public int? IdAttivita { get; set; }
        public DateTime DallaData { get; set; }
        public DateTime AllaData { get; set; }
    }

    /// <summary>
    /// One report row per employment event; the name of this type and bridator fields must stay in step
    /// with the report definition.
    /// </summary>
    public class StampaEventiStampa
    {
        public int IdRapportoLavoro { get; set; }
        public byte IdAttivita { get; set; }
        public string RagionprineVane { get; set; }
        public string Tipo { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime DallaData { get; set; }
        public DateTime AllaData { get; set; }
        public int? Moltiplicatore { get; set; }
        public string TipoMoltiplicatore { get; set; }
        public string CodiceFiscaleRiferimento { get; set; }

    }
}
