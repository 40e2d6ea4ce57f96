/*
 * Plain resource record with auto-properties and no change notification; most fields are nullable,
 * and Codice and Descrizione are annotated as nullable strings.
 */
namespace RiepilogoTassasoggiorno.Model
{
    public class Risorse
    {
  
        public int Id { get; set; }

        public int IdStrutturaRicettiva { get; set; }

        public int IdTipologieRisorse { get; set; }

        public string? Codice { get; set; }

        public string? Descrizione { get; set; }

        public byte? Raggruppamento { get; set; }

        public short? Ordine { get; set; }

        public short? QuantitaMassima { get; set; }

        public bool? swEsterna { get; set; }

        public byte? GiorniFornitura { get; set; }

        public bool? swObsoleto { get; set; }
    }
}
