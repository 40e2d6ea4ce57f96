using GestioneAnagrafica.Model;

namespace Fatturazionedifferita.Model
{
    /// <summary>
    /// Contract of a tender of the company; Cantiere is the site it belongs to.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }

    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// Delivery destination of a customer, with the summary fields copied from its registry record.
    /// </summary>
    public class Clifordestinazioni
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public bool? swNonAttiva { get; set; }
        public string RagionprineVane { get; set; }
        public string RicercaBreve { get; set; }
        public string DescrizioneInterna { get; set; }
        public string LocalitaLegale { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string DescrizioneComuneLegale { get; set; }
        public string IndirizzoLegaleCompleto { get; set; }
        public Anagrafica AnagraficaDestinazione { get; set; }
    }
}
