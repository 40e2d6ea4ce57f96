/*
 * Flat scheduler log row with a type, a timestamp, an outcome and a json text payload.
 */
namespace Libreria.Model;

public partial class logscheduler
{
    public int Id { get; set; }

    public string Tipo { get; set; }

    public DateTime DataOra { get; set; }

    public string Esito { get; set; }

    public string json { get; set; }
}
