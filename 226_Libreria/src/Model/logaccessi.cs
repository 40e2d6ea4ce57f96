/*
 * Access log entry that records when a user code performed an operation type, with the database
 * and licence number; IdProgramma is optional and pairs with programmi.
 */
namespace Libreria.Model;

public partial class logaccessi
{
    public int Id { get; set; }

    public string IdAccessi { get; set; }

    public DateTime DataOperazione { get; set; }

    public string CodiceUtente { get; set; }

    public string TipoOperazione { get; set; }

    public short? IdProgramma { get; set; }

    public string NomeDatabase { get; set; }

    public int? LicenzaUso { get; set; }

    public virtual programmi? programmi { get; set; }
}
