/*
 * One line of the letter report; Stampa sums Importo for total and commission.
 */
namespace LetteraAccompagnatoria.Model
{
    public class DatoLettera
    {
		public string Riferimento { get; set; }
		public string Voucher { get; set; }
		public string Descrizione { get; set; }
		public decimal Importo {get; set;}
    }
}
