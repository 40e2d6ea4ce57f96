/*
 * A flat record of a group name, an int LicenzaUso and a user string.
 */
namespace Libreria.Model
{
    public class gruppilicenza
    {
        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public string NomeGruppo { get; set; }
        public string Utente { get; set; }
    }
}
