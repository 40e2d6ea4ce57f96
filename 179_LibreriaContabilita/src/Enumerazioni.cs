namespace LibreriaContabilita
{
    /// <summary>
    /// Activation modules (moduliattivi.IdModulo) that the accounting library checks through
    /// Varie.controlloattivazionemodulo. 3 is the warehouse module (MovimentiContabili.LeggiListaPN
    /// checks it as SwContabilitaMagazzino).
    /// </summary>
    public enum EnumModuliAttivabili
    {
        Magazzino = 3
    }

    /// <summary>
    /// User modules (InfoGlobali.ModuloUtente) under which the warehouse link of an entry is
    /// shown: the same set LeggiListaPN names as 2, 3 and 13 (13: accounting with warehouse).
    /// </summary>
    public enum EnumUtenza
    {
        Completa = 2,
        Universale = 3,
        ContabilitaIntegrataMagazzino = 13
    }

    /// <summary>
    /// User modules (InfoGlobali.ModuloUtente) of the accounting firms, for which the marker of
    /// entries imported from documents is shown.
    /// </summary>
    public enum ModuliUtente
    {
        Professionista = 8,
        AinC = 9,
        TurismoAinC = 11
    }
}
