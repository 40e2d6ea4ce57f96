/*
 * Holds one VAT settlement for a company (IdAzienda) in a given Esercizio and Mese, with optional
 * Trimestre and MeseLiquidazione fields and links to aziende and an optional studio. Nearly every
 * amount is a nullable decimal, so code that adds them up must decide how to treat null, for
 * example with GetValueOrDefault, which turns null into 0. The flags are bool?, which gives three
 * states: true, false and unset.
 */
namespace Libreria.Model;

public partial class liquidazioneiva
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public int Esercizio { get; set; }

    public int Mese { get; set; }

    public decimal? VariazioneImposta { get; set; }

    public decimal? IvaNonVersata { get; set; }

    public decimal? CreditoDebitoAgenziaViaggi { get; set; }

    public decimal? DebitoBeniUsati { get; set; }

    public decimal? CreditoBeniUsati { get; set; }

    public decimal? RisultatoLiquidazione { get; set; }

    public decimal? InteressiLiquidazione { get; set; }

    public decimal? ImportoDaVersare { get; set; }

    public bool? swImportoNonVersato { get; set; }

    /// <summary>
    /// The cd-prefixed decimals form one group of period totals (cd11 to cd34, plus cd4, cd5, cd15
    /// and cd25); they are independent fields, and nothing in this class derives one from another.
    /// </summary>
    public decimal? cd11OperazioniAttive { get; set; }

    public decimal? cd12OperazioniAttiveNonImponibili { get; set; }

    public decimal? cd13OperazioniAttiveEsenti { get; set; }

    public decimal? cd14OperazioniAttiveCessioniIntra { get; set; }

    public decimal? cd21OperazioniPassive { get; set; }

    public decimal? cd22OperazioniPassiveNonImponibili { get; set; }

    public decimal? cd23OperazioniPassiveEsenti { get; set; }

    public decimal? cd24OperazioniPassiveAcquistiIntra { get; set; }

    public decimal? cd31OroArgentoImponibile { get; set; }

    public decimal? cd32OroArgentoImposta { get; set; }

    public decimal? cd33RottamiImponibile { get; set; }

    public decimal? cd34RottamiImposta { get; set; }

    public decimal? CreditoDebitoPeriodo { get; set; }

    public decimal? cd4IvaEsigibile { get; set; }

    public decimal? cd5IvaDovuta { get; set; }

    public decimal? cd15OperazioniAttiveBeniStrumentali { get; set; }

    public decimal? cd25OperazioniPassiveBeniStrumentali { get; set; }

    public decimal? ImportoVersato { get; set; }

    public bool? swContabilitaSeparata { get; set; }

    public bool? swAderenteGruppo { get; set; }

    /// <summary>
    /// swEventiEccezionali is a bool? flag, while EventiEccezionali further down is an int?, so the
    /// two hold different kinds of value.
    /// </summary>
    public bool? swEventiEccezionali { get; set; }

    /// <summary>
    /// Optional; when it is null, the studio navigation has nothing to point to.
    /// </summary>
    public int? IdStudio { get; set; }

    public string ImpegnoTrasmettere { get; set; }

    public DateTime? DataImpegno { get; set; }

    public DateTime? DataInvio { get; set; }

    public int? NumeroInvio { get; set; }

    public bool? swModelloDefinitivo { get; set; }

    public decimal? CreditoRimborso { get; set; }

    public int? Trimestre { get; set; }

    public bool? swSubforniture { get; set; }

    public int? EventiEccezionali { get; set; }

    /// <summary>
    /// The VP-prefixed decimals, VP2 to VP14, are a second set of totals; VP6 and VP14 are each
    /// split into two fields, so an amount due and a credit amount are held in separate columns
    /// rather than in one signed value.
    /// </summary>
    public decimal? VP2OperazioniAttive { get; set; }

    public decimal? VP3OperazioniPassive { get; set; }

    public decimal? VP4IvaEsigibile { get; set; }

    public decimal? VP5IvaDetratta { get; set; }

    public decimal? VP6IvaDovuta { get; set; }

    public decimal? VP6IvaCredito { get; set; }

    public decimal? VP7DebitoPeriodoPrecedente { get; set; }

    public decimal? VP8CreditoPeriodoPrecedente { get; set; }

    public decimal? VP9CreditoAnnoPrecedente { get; set; }

    public decimal? VP10VersamentiAutoUE { get; set; }

    public decimal? VP11CreditiImposta { get; set; }

    public decimal? VP12InteressiTrimestrali { get; set; }

    public decimal? VP13AccontoDovuto { get; set; }

    public decimal? VP14IvaDaVersare { get; set; }

    public decimal? VP14IvaACredito { get; set; }

    public int? MeseLiquidazione { get; set; }

    public bool? swOperazioniStraordinarie { get; set; }

    public int? MetodoAcconto { get; set; }

    public bool? swImportoVersato { get; set; }

    public virtual aziende? aziende { get; set; }

    public virtual studio? studio { get; set; }
}
