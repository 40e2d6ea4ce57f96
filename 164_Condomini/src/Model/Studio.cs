/*
 * A plain data record: its auto-properties raise no notification and have no validation.
 */
namespace Condomini.Model;

public class Studio : Libreria.ZENRELORModel
{
	public int Id { get; set; }

	public string RagionprineVane { get; set; }

    public int Codice { get; set; }

	public int IdAnagrafica { get; set; }
}
