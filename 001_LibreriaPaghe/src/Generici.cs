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
        Mensile = 12
    }
    public enum TipoCalcoloDetrazioni
    {
        MensileFamiliari,
        MensileGiorni,
        MensileDodicesimi,
        AnnualeFamiliari,
        AnnualeMesilavorati,
        Annuale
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
