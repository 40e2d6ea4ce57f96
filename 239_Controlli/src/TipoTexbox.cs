namespace Controlli
{
    /// <summary>
    /// Kind of value that a Controlli.TextBox (and the InputBox built on it) accepts and returns.
    /// </summary>
    public enum TipoTexbox
    {
        Standard,
        Intero,
        Decimale,
        Byte,
        Short,
        Data,
        Ora,
        /// <summary>Plain text, the same as Standard.</summary>
        Normale = Standard
    }
}
