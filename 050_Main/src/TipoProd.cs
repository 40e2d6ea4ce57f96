namespace Main
{
    /// <summary>
    /// Production types of the departments (reparti.TipoProduzione, the codes of table 75) that
    /// the screens name rather than test by number.
    /// </summary>
    public static class TipoProd
    {
        public const byte Ristorante = 2;
        public const byte Rosticceria = 3;
    }
}
