/*
 * Plain per-year code lookup row made only of auto-properties, with no change notification and no
 * validation.
 */
namespace Primanota.Model
{
    public class Nomenclaturaintra
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public string CodiceNomenclatura { get; set; }
        public string Descrizione { get; set; }
        public string UnitaSupplementare { get; set; }
    }
}
