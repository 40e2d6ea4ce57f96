/*
 * Plain lookup record for a discount category, with an optional id, code and description.
 */
namespace ScontiFornitore.Model;

public class CategoriaSconto
{
	#region Proprietà

	public int? Id { get; set; }
	public string? Codice { get; set; }
	public string? Descrizione { get; set; }

	#endregion
}
