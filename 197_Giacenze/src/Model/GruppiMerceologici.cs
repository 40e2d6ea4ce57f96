/*
 * Plain data row for a goods group, with an optional parent id linking groups.
 */
namespace Giacenze.Model
{
    public class GruppiMerceologici
    {
        #region Proprietà pubbliche
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? IdParent { get; set; }
        #endregion
    }
}
