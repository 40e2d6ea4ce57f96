/*
 * Bank account row for a registry entry; printing picks one by Iban, preferring swPredefinito
 * true, and prints its Banca and Swift.
 */
namespace LetteraAccompagnatoria.Model
{
    public class Conticorrenti
    {
		public int Id { get; set; }
		public int IdAnagrafica { get; set; }
		public string Iban { get; set; }
		public string Banca { get; set; }
		public bool? swPredefinito { get; set; }
		public  string Intestatario {get; set;}
		public string Swift { get; set; }
		public string Bic { get; set; }
	}
}
