/*
 * Stores counts, amounts, costs and revenues in four blocks: Xml, Invio, Ai and Totale. The class
 * does not derive the Totale block from the other three; it holds whatever values callers assign.
 */
namespace ClientiInterno.Model
{
    public class TotaliFe
    {
        public int NrXml { get; set; }
        public decimal ImportoXml { get; set; }
        public decimal CostoXml { get; set; }
        public decimal RicaviXml { get; set; }
        public int NrInvio { get; set; }
        public decimal ImportoInvio { get; set; }
        public decimal CostoInvio { get; set; }
        public decimal RicaviInvio { get; set; }
        public int NrAi { get; set; }
        public decimal ImportoAi { get; set; }
        public decimal CostoAi { get; set; }
        public decimal RicaviAi { get; set; }
        public int NrTotale { get; set; }
        public decimal ImportoTotale { get; set; }
        public decimal CostoTotale { get; set; }
        public decimal RicavoTotale { get; set; }
    }
}
