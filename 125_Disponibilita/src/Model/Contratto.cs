/*
 * A minimal contract reference: a numeric Id plus its Descrizione text.
 */
namespace Disponibilita.Model
{
	public class Contratto
	{
		public int Id { get; set; }
		public string Descrizione { get; set; }
	}
}
