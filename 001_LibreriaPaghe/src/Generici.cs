using GestioneAnagrafica;

namespace LibreriaPaghe
{
    /// <summary>
    /// Each value is the number of periods in a year, so Mensile is 12 and Bimestrale is 6; there
    /// is no 5 or 7-11.
    /// </summary>
    public enum TipoCalcolo
    {
        Annuale = 1,
        Semestrale = 2,
        Quadrimestrale = 3,
        Trimestrale = 4,
        Bimestrale = 6,
        Mensile = 12,
        // The payslip's own tax: its taxable amount is the month's.
        Ordinario = Mensile,
        // Taxed on a yearly amount: the prior years' average (arrears), the reference income of
        // severance pay, the year's income at the adjustment, and the collaborators' fees of
        // payroll type P (an administrator's fee covers the year, see its compensation dates).
        Amministratore = Annuale,
        Conguaglio = Annuale,
        TFR = Annuale,
        ProfessionistaPensionato = Annuale,
        ProfessionistaCassaDiscrezionale = Annuale,
        ProfessionistaParasubordinato = Annuale,
        ProfessionistaNormale = Annuale
    }
    public enum TipoCalcoloDetrazioni
    {
        MensileFamiliari,
        MensileGiorni,
        MensileDodicesimi,
        AnnualeFamiliari,
        AnnualeMesilavorati,
        Annuale,
        // The bonus checks: the personal deduction over the days of the relationship, or over the
        // months worked where the employee asks for yearly deductions by months worked.
        Semplificata = Annuale,
        AltroContribuente = AnnualeMesilavorati
    }
    public enum StatoCivile
    {
        CelibeNubile,
        Coniugato,
        Vedovo,
        Separato,
        Divorziato,
        /// <summary>
        /// No spouse for another reason (191's "mancanza coniuge"): the deductions treat it as
        /// Separato and Divorziato, with no lone-parent rule.
        /// </summary>
        Altra_Condizione
    }
}
