namespace DatiStatistici.Model
{
    /// <summary>
    /// Empty subclass, so this module can refer to the shared company model through bridator own
    /// namespace.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
    }
}
