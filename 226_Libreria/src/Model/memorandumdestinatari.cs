/*
 * One recipient of a memorandum; IdDestinatario is optional, so a row can carry only an
 * IndirizzoEmail.
 */
namespace Libreria.Model;

public partial class memorandumdestinatari
{
    public int Id { get; set; }

    public int IdMemorandum { get; set; }

    public int? IdDestinatario { get; set; }

    public string IndirizzoEmail { get; set; }

    public virtual memorandum? memorandum { get; set; }
}
