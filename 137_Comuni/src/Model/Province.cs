/*
 * Plain record for the province list; UCComuni keeps entries whose IdRegione equals the chosen
 * region's Id, plus the Id 0 entry.
 */
namespace Comuni.Model
{
    public class Province
    {
        public short Id { get; set; }
        public string Descrizione { get; set; }
        public short IdRegione { get; set; }
        public string CodiceAuto { get; set; }

        public Province()
        {
        }
    }
}
