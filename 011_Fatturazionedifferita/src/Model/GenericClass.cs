namespace Fatturazionedifferita.Model
{
    /// <summary>
    /// Texts shared by the part's data access.
    /// </summary>
    public static class GenericClass
    {
        public const string MessaggioErrore = "Errore nella lettura dei dati";
    }
}
