/*
 * Holds four nullable DateTime values as two pairs, DallaData/AllaData and their Origine
 * counterparts, with no logic.
 */
namespace PrezziNetti.Model
{
    public class ModificaDate
    {
        public DateTime? DallaData { get; set; }
        public DateTime? AllaData { get; set; }
        public DateTime? DallaDataOrigine { get; set; }
        public DateTime? AllaDataOrigine { get; set; }
    }
}
