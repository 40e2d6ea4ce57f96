/*
 * Fee statement for a customer of a company, computed on DataCalcolo for MeseCalcolo. Its nullable
 * amounts run from fees and taxable expenses, through social security contributions, withholding
 * and VAT, to the total and the net payable, alongside the 770 figures, an optional invoice number
 * and date, and a datife link. Ledger entries in partite and service entries in
 * movimentiparcellazione point back to it through their IdParcella.
 */
using Libreria.Model;

namespace Libreria.Model;

public class parcella
{
    /// <summary>
    /// Both child lists start empty, so a new statement has no null collections.
    /// </summary>
    public parcella()
    {
        partite = new List<partite>();
        movimentiparcellazione = new List<movimentiparcellazione>();
    }

    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public short IdCliente { get; set; }

    public DateTime DataCalcolo { get; set; }

    public int MeseCalcolo { get; set; }

    public decimal? Onorari { get; set; }

    public decimal? SpeseImponibili { get; set; }

    public decimal? TotaleOnorari { get; set; }

    public decimal? SpeseStudio { get; set; }

    /// <summary>
    /// The rate and the resulting amount are stored side by side. Nothing in this class keeps
    /// ContributiPrevidenziali in step with PercentualeContribPrev when either one changes.
    /// </summary>
    public decimal? PercentualeContribPrev { get; set; }

    public decimal? ContributiPrevidenziali { get; set; }

    public decimal? TotaleSoggettoRitenuta { get; set; }

    public decimal? PercentualeRitenAcconto { get; set; }

    public decimal? RitenutaAcconto { get; set; }

    public decimal? RitenuteNonSoggette { get; set; }

    public decimal? RitenuteNonSoggetteIVA { get; set; }

    public decimal? CassaPrevidenziale { get; set; }

    public decimal? SoggettoIva { get; set; }

    public string CodiceIva { get; set; }

    public decimal? ImpostaIva { get; set; }

    public decimal? SpeseAnticipate { get; set; }

    public decimal? Totale { get; set; }

    public decimal? NettoDaPagare { get; set; }

    public decimal? Compensi770 { get; set; }

    public decimal? Rimborsi770 { get; set; }

    public decimal? Totale770 { get; set; }

    public decimal? NonSoggetto770 { get; set; }

    public string TipoCalcolo { get; set; }

    public decimal? Compenso { get; set; }

    public int? NumeroFattura { get; set; }

    public DateTime? DataFattura { get; set; }

    public int? IdDatiFe { get; set; }

    public virtual aziende aziende { get; set; }

    public virtual aziende aziende_IdCliente { get; set; }

    public virtual codiciiva codiciiva { get; set; }

    public virtual datife datife { get; set; }

    public virtual List<partite> partite { get; set; }

    public virtual List<movimentiparcellazione> movimentiparcellazione { get; set; }
}
