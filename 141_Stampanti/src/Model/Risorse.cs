/*
 * Resource record filled by GetRisorse through a property copy, plus Struttura, which is set
 * separately to the facility's description alongside the numeric IdStrutturaRicettiva.
 */
namespace Stampanti.Model
{
    public class Risorse
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
        public string Struttura { get; set; }
    }
}
