/*
 * Plain print row keyed by Regione and Attivita, with Imponibile and Imposta pairs for three
 * groups. Every amount is nullable, and nothing notifies on change.
 */
namespace LiquidazioneIva.Model
{
    public class StampaVTVH
    {
        public string Regione { get; set; }

        public string Attivita { get; set; }

        public decimal? ConsumatoriImponibile { get; set; }

        public decimal? ConsumatoriImposta { get; set; }

        public decimal? SoggettiImponibile { get; set; }

        public decimal? SoggettiImposta { get; set; }

        public decimal? SplitImponibile { get; set; }

        public decimal? SplitImposta { get; set; }
    }
}
