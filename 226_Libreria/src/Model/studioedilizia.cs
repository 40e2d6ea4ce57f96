/*
 * Links a studio professional to a casseedili row through two optional keys and holds the Codice
 * for that pairing.
 */
namespace Libreria.Model
{
    public class studioedilizia
    {
        public int Id { get; set; }
        public int? IdStudioProfessionista { get; set; }
        public int? IdCassaEdile { get; set; }
        public string Codice { get; set; }

        public virtual studioprofessionisti studioprofessionisti { get; set; }
        public virtual casseedili casseedili { get; set; }
    }
}
