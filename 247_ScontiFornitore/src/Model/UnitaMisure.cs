/*
 * Plain lookup record for a unit of measure, with an optional id, code and description.
 */
namespace ScontiFornitore.Model;

public class UnitaMisure
{
	#region Proprietà

	public int? Id { get; set; }
	public string? Codice { get; set; }
	public string? Descrizione { get; set; }

	#endregion
}
