/*
 * A flat record pairing a group name with an int LicenzaUso.
 */
namespace Libreria.Model
{
    public class gruppidebug
    {
        public int Id { get; set; }
        public string NomeGruppo { get; set; }
        public int LicenzaUso { get; set; }
    }
}
