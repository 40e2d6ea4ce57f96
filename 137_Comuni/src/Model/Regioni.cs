/*
 * Plain record for the region list; Id 0 means no region filter.
 */
namespace Comuni.Model
{
    public class Regioni
    {
        public short Id { get; set; }
        public string Descrizione { get; set; }

        public Regioni()
        {
        }
    }
}
