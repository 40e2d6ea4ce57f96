namespace Controlli
{
    /// <summary>
    /// Alignment of the text in a Controlli.TextBox (its Allinea property).
    /// </summary>
    public enum Allineamento
    {
        Sinistra,
        Centro,
        Destra
    }
}
