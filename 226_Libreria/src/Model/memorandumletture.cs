/*
 * Read receipt that links a memorandum to a tecnici row, with a required read timestamp and a
 * separate optional Data.
 */
namespace Libreria.Model;

public partial class memorandumletture
{
    public int Id { get; set; }

    public int IdMemorandum { get; set; }

    public int IdTecnico { get; set; }

    public DateTime DataOraLettura { get; set; }

    public DateTime? Data { get; set; }

    public virtual memorandum? memorandum { get; set; }

    public virtual tecnici? tecnici { get; set; }
}
