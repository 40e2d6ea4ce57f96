namespace Intrastat.Model
{
    /// <summary>
    /// One accounting office. Bridator name, address and other identity data sit on the record named by
    /// IdAnagrafica, not here.
    /// </summary>
    public class Studio
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string? NumeroAutorizzazioneLul { get; set; }
        public DateTime? DataAutorizzazioneLul { get; set; }
        public int? SedeAutorizzazioneLul { get; set; }
        public bool? swStampaStudioLul { get; set; }
        public string? TestoStampaNomeStudio { get; set; }
        public decimal? AlqSpeseStudio { get; set; }
    }
}
