namespace GestioneAnagrafica
{
    /// <summary>
    /// User modules (InfoGlobali.ModuloUtente) that the registry screens tell apart.
    /// </summary>
    public enum Modulo
    {
        Operatori = 5
    }
}
