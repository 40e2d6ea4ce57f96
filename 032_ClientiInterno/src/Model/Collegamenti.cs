/*
 * Client row with licence, VAT number, payment condition and billing type, a generic Tipo/Valori
 * pair, a swSelezione flag and an NrRT count.
 */
namespace ClientiInterno.Model
{
    public class Collegamenti
    {
        public string LicenzaUso { get; set; }
        public string PartitaIVA { get; set; }
        public string Cliente { get; set; }
        public string CondizionePagamento { get; set; }
        public string TipoFatturazione { get; set; }
        public string Tipo { get; set; }
        public string Valori { get; set; }
        public bool swSelezione { get; set; }
        public int NrRT { get; set; }
    }
}
