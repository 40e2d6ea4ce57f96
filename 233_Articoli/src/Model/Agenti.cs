namespace Articoli.Model
{
    /// <summary>
    /// Agent reduced to bridator key.
    /// </summary>
    public class Agenti
    {
        #region declarations

        #endregion
        #region Metodi

        #endregion

        #region Properties

        public int Id { get; set; }

        #endregion
    }
}
