/*
 * Agency record shown in the filter list; printing reads IdClifor, RagionprineVane, both address
 * lines and Commissione.
 */
using Libreria;

namespace LetteraAccompagnatoria.Model
{
    public class Clifor:ZENRELORModel
    {
		public int IdClifor { get; set; }

		public string RagionprineVane { get; set; }

		public decimal? Commissione { get; set; }
		public string Indirizzo { get; set; }
		public string Indirizzo1 { get; set; }
    }
}
