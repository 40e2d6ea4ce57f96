/*
 * Holds one technician: the reseller's licence number, an id, initials and a name.
 */
namespace LibreriaWeb
{
    public class Tecnici
    {
        public int LicenzaUsoRivenditore { get; set; }

        public int Id { get; set; }

        public string? Sigla { get; set; }

        public string? Nome { get; set; }
    }
}
