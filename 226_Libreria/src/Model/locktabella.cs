/*
 * Lock record that names the database, terminal, table, record id (as a string), user and time; it
 * declares no Id property.
 */
namespace Libreria.Model;

public partial class locktabella
{
    public string NomeDataBase { get; set; }

    public string NomeTerminale { get; set; }

    public string NomeTabella { get; set; }

    public string IDRecord { get; set; }

    public string NomeUtente { get; set; }

    public DateTime DataBlocco { get; set; }

    public int LicenzaUso { get; set; }
}
