namespace Controlli
{
    /// <summary>
    /// Months offered by MeseAnno: Standard lists January to December, Estesa adds the payroll
    /// periods 13 to 16.
    /// </summary>
    public enum TipoMeseAnno
    {
        Standard,
        Estesa
    }
}
