namespace Comunicazioni730.Model
{
    /// <summary>
    /// Codes of a 730-4 return's Integrativo and Rettificativo elements: Escluso (0) is the
    /// value of a return that is neither, as a Documento730 starts when the file has no such
    /// element.
    /// </summary>
    public static class Tipo730
    {
        public const int Escluso = 0;
    }
}
