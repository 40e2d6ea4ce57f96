namespace SchedaArticolo.Model
{
    /// <summary>
    /// A row of the item card: one movement of the item in the depot, or the opening stock, with
    /// its document type's code and description and its quantity and value as a load or an unload.
    /// </summary>
    public class ListaStampa
    {
        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }

        public int? IdDocumentoMagazzino { get; set; }

        public string DocumentoMagazzino { get; set; }

        public string Descrizione { get; set; }

        public string Produttore { get; set; }

        public string DescrizioneAggiuntiva { get; set; }

        public decimal? Quantita { get; set; }

        public decimal? TotaleImponibile { get; set; }

        public decimal? QuantitaCarico { get; set; }

        public decimal? ValoreCarico { get; set; }

        public decimal? QuantitaScarico { get; set; }

        public decimal? ValoreScarico { get; set; }
    }
}
