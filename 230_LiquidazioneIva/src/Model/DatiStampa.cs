namespace LiquidazioneIva.Model
{
    /// <summary>
    /// One printable report line with bridator page and heading data; plain auto-properties raise no
    /// change notification, so a bound view will not refresh on later edits.
    /// </summary>
    public class DatiStampa
    {
        public int Pagina { get; set; }

        public string Periodo { get; set; }

        public string DescrizioneAttivita { get; set; }

        public string DescrizioneAtecoFin { get; set; }

        public string Riga { get; set; }
    }
}
