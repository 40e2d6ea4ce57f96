namespace EstrazioneEffetti.Model
{
    /// <summary>
    /// The tables of the Files database that the screen reads (GestoreTabelle).
    /// </summary>
    public enum TabelleEE
    {
        /// <summary>Bill types (RB, RI, TR...), subtype E.</summary>
        TipologiaEffetto = 7
    }
}
