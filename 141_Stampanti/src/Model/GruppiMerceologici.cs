/*
 * Product group; nullable Id and IdParent let a blank entry exist.
 */
namespace Stampanti.Model
{
    public class GruppiMerceologici
    {
        public int? Id { get; set; }
        public string Descrizione { get; set; }
        public int? IdParent { get; set; } 
    }
}
