/*
 * Holds one month's row for a single qualification: pay, reimbursements, contribution amounts by
 * fund, a total and day counts. Amounts are nullable decimals, so a missing value stays null
 * instead of reading as zero. Totali is stored as given and is not computed from the other fields.
 */
namespace Irap.Model
{
    public class IrapMese
    {
        public int Mese { get; set; }
        public int IdQualifica { get; set; }
        public string Qualifica { get; set; }
        public decimal? Retribuzione { get; set; }
        public decimal? Rimborsi { get; set; }
        public decimal? CtrInps { get; set; }
        public decimal? CtrEdili { get; set; }
        public decimal? CtrAltri { get; set; }
        public decimal? CtrEntiBilaterali { get; set; }
        public decimal? CtrFondi { get; set; }
        public decimal? CtrInailCaricoCollaboratori { get; set; }
        public decimal? CtrEnpaia { get; set; }
        public decimal? CtrIrap { get; set; }
        public decimal? CtrTFR { get; set; }
        public decimal? Totali { get; set; }
        public decimal? GiorniD { get; set; }
        public decimal? GiorniI { get; set; }
        public decimal? GiorniEffettivi { get; set; }
        public string TipoAssunzione { get; set; }
        public decimal? CtrInail { get; set; }
    }
}
