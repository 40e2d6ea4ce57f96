namespace SituazioneMagazzino.Model
{
    /// <summary>
    /// One row of the warehouse situation report: an article's data (copied by name from the
    /// article read for the print) and one stock row of it in one warehouse and section, or the
    /// article's total row.
    /// </summary>
    public class ListaStampa
    {
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string DescrizioneAnalitica { get; set; }
        public string UnitaMisura { get; set; }
        public string GruppoMerceologico { get; set; }
        public string GruppoPrimoLivello { get; set; }
        public string GruppoSecondoLivello { get; set; }
        public string AreaGeografica { get; set; }
        public string DescrizioneAreaGeografica { get; set; }
        public short Sezionale { get; set; }
        public string Deposito { get; set; }
        public decimal Esistenza { get; set; }
        public decimal OrdiniFornitore { get; set; }
        public decimal ImpegniCliente { get; set; }
        public decimal Disponibilita { get; set; }
        public decimal ScortaMinima { get; set; }
        public decimal MargineScorta { get; set; }
        public decimal Quantita { get; set; }
        public decimal PrezzoUnitario { get; set; }
        public decimal Totale { get; set; }
    }
}
