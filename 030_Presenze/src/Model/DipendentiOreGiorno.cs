using Libreria;

namespace Presenze.Model
{
    /// <summary>
    /// Plain carrier for one employment variant's weekly schedule, valid from Decorrenza; a null
    /// DataFine leaves the variant open-ended. It does not derive from ZENRELORModel, so it raises
    /// no change notifications.
    /// </summary>
    public class DipendentiOreGiorno
    {
        public int IdRapportoLavoroVarianti { get; set; }
        public int IdAziendeAttivita { get; set; }
        public DateTime Decorrenza { get; set; }
        public DateTime? DataFine { get; set; }
        public decimal? OrePartTime { get; set; }
        public short? OreContrattuali { get; set; }
        public decimal? OreSettimanali { get; set; }
        public decimal? OreSettimanaliContratto { get; set; }
        public string TipoOrarioSettimanale { get; set; }
        public int? GiornoRiposo { get; set; }
        public bool? swFestivitaLavorative { get; set; }
        /// <summary>
        /// Per-weekday hours are nullable, so a missing value differs from an explicit zero and
        /// callers must choose how to treat null.
        /// </summary>
        public decimal? OreLunedi { get; set; }
        public decimal? OreMartedi { get; set; }
        public decimal? OreMercoledi { get; set; }
        public decimal? OreGiovedi { get; set; }
        public decimal? OreVenerdi { get; set; }
        public decimal? OreSabato { get; set; }
        public decimal? OreDomenica { get; set; }
        public int? GiornoPatrono { get; set; }
        public bool? swEsclusione4Novembre { get; set; }
    }
}
