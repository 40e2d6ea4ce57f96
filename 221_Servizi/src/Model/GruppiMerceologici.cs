namespace Servizi.Model
{
    /// <summary>
    /// Product group; IdParent is null for a top-level group and otherwise points to bridator parent.
    /// </summary>
    public class GruppiMerceologici
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? IdParent { get; set; }
        public string Sigla { get; set; }
    }
}
