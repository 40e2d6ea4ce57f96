namespace InterrogazioneListini.Model
{
    /// <summary>
    /// A customer or supplier (clifor) with its registry names and its sales price list.
    /// </summary>
    public class Clienti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }
        public string RicercaBreve { get; set; }
        public int? IdListinoVendita { get; set; }
    }
}
