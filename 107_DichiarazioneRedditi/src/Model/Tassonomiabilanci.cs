/*
 * Holds one taxonomy row: type, level parts, description, full code, a nullable parent and order,
 * a calculated flag, and IdTotale with SegnoTotale. Ceebilanciovalori.IdTassonomia and
 * Raccordoredditi.IdTassonomiaBilanci share the int type of its Id.
 */
using Libreria;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
    public class Tassonomiabilanci : ZENRELORModel
	{
		public int Id { get; set; }

		public string Tassonomia { get; set; }

		public string Tipo { get; set; }

		public string LivelloA { get; set; }

		public string LivelloI { get; set; }

		public byte? LivelloNum { get; set; }

		public string LivelloLet { get; set; }

		public string LivelloRigo { get; set; }


		public string Descrizione { get; set; }

		public string CodiceCompleto { get; set; }

		public int? IdParent { get; set; }

		public int? Ordine { get; set; }

		public bool? swCalcolato { get; set; }

		public int? IdTotale { get; set; }

        public int? SegnoTotale { get; set; }
    }
}
