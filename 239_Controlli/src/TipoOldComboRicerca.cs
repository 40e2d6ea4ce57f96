namespace Controlli
{
    /// <summary>
    /// Style of the search combo: Standard shows the search filters, Alfabetico searches while
    /// the user types and shows the add button.
    /// </summary>
    public enum TipoOldComboRicerca
    {
        Standard,
        Alfabetico
    }
}
