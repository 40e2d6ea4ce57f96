namespace SchedaArticolo.Model
{
    /// <summary>
    /// A row of the stock index print: a load ("A") or an unload ("V") with the running stock after
    /// it, the days that stock lasted and their product.
    /// </summary>
    public class ListaStampaIndici
    {
        public DateTime DataDocumento { get; set; }

        public string TipoMovimento { get; set; }

        public string DescrizioneMovimento { get; set; }

        public decimal? QuantitaCarico { get; set; }

        public decimal? QuantitaScarico { get; set; }

        public decimal? Scorta { get; set; }

        public int Giorni { get; set; }

        public decimal? ScortaGiorni { get; set; }
    }
}
