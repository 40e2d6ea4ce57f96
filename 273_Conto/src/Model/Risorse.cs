namespace Conto.Model
{
    /// <summary>
    /// Plain resource record with auto-properties; unlike the ZENRELORModel types it raises no change
    /// notices.
    /// </summary>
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
        /// <summary>
        /// The nullable flags can be null as well as true or false, so callers must decide how to
        /// treat null.
        /// </summary>
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
    }
}
