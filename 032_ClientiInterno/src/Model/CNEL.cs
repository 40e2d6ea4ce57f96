/*
 * Flat row tying a licence, client and database to a CNEL code and description, with a nullable
 * Dipendenti count.
 */
namespace ClientiInterno.Model
{
    public class CNEL
    {
        public string LicenzaUso { get; set; }

        public string Cliente { get; set; }

        public string Database { get; set; }

        public string CodiceCNEL { get; set; }

        public string DescrizioneCNEL { get; set; }

        public int? Dipendenti { get; set; }

    }
}
