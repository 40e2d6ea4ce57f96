/*
 * Plain lookup record keyed by Id, with Anno, CodiceNomenclatura, Descrizione and
 * UnitaSupplementare and no behaviour.
 */
namespace Articoli.Model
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
