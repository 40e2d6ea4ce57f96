/*
 * Plain lookup row: an Id, a year and three nullable strings, with no behaviour.
 */
namespace Intrastat.Model
{
    public class Nomenclaturaintra
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public string? CodiceNomenclatura { get; set; }
        public string? Descrizione { get; set; }
        public string? UnitaSupplementare { get; set; }
    }
}
