namespace TipiIncasso
{
    /// <summary>
    /// Activation modules (moduliattivi.IdModulo) checked through Varie.controlloattivazionemodulo:
    /// 2 is accounting, 3 the warehouse.
    /// </summary>
    public enum Attivazione
    {
        Contabilita = 2,
        Magazzino = 3
    }

    /// <summary>
    /// User modules (InfoGlobali.ModuloUtente, the moduli row the user works in): 2 accounting,
    /// 3 warehouse, 13 accounting with warehouse, 100 the module common to all (COM).
    /// </summary>
    public enum TipoModuloUtente
    {
        Contabilita = 2,
        Magazzino = 3,
        ContabilitaMagazzino = 13,
        GestioneComune = 100
    }
}
