namespace Libreria.Funzioni
{
    /// <summary>
    /// The production type (reparti.TipoProduzione) of a hotel department: 1 the rooms (the
    /// stay), 4 the extras (bar and café).
    /// </summary>
    public enum EnumTipoProduzioneReparti
    {
        Camere = 1,
        Extra = 4
    }
}
