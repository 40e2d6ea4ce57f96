namespace Libreria.GestioneTabelle
{
    /// <summary>
    /// Ids of the fixed tables that GestoreTabelle reads by number (the same ids that the callers
    /// pass as plain numbers).
    /// </summary>
    public enum TabelleFisse
    {
        NaturaGiuridica = 3,
    }
}
