namespace LibreriaMagazzino
{
    /// <summary>
    /// Sezionali dei movimenti di magazzino che un modulo crea da sé: ACCISE è il sezionale dei
    /// movimenti di lavorazione e produzione delle accise (movimentimagazzino.Sezionale, lo stesso
    /// numero che le giacenze ricevono), il numero del modulo UTF (Enumeratore.TipoModulo.UtfZENRELOR).
    /// </summary>
    public enum eModuli : byte
    {
        ACCISE = 73
    }
}
