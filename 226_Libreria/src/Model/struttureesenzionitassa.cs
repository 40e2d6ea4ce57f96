/*
 * Exemption code belonging to one lodging facility. The facility can be reached by
 * IdStrutturaRicettiva or by navigation.
 */
namespace Libreria.Model
{
    public class struttureesenzionitassa
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public string Codice { get; set; }

        public virtual strutturericettive strutturericettive { get; set; }
    }
}
