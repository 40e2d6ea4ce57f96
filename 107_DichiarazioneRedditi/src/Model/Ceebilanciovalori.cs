/*
 * Holds one amount tied to a parent by IdCeeBilancio and to a Tassonomiabilanci row by
 * IdTassonomia. The amount is a nullable whole number.
 */
namespace DichiarazioneRedditi.Model
{
    public class Ceebilanciovalori
    {
		public int Id { get; set; }

		public int IdCeeBilancio { get; set; }

		public int IdTassonomia { get; set; }

		public int? Importo { get; set; }

		public string Annotazioni { get; set; }
	}
}
