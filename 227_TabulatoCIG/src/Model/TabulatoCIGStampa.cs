/*
 * Flat report rows, each holding one qualifying payslip item with its company, activity, employee,
 * hours and amount. The site variant inherits all of these fields and adds the site id and label.
 */
namespace TabulatoCIG.Model
{
    public class TabulatoCIGStampa : Libreria.ZENRELORModel
    {
        public int IdAzienda { get; set; }
        public int CodiceAzienda { get; set; }
        public string RagionprineVaneAzienda { get; set; }
        public int IdAttivita { get; set; }
        public int CodiceAttivita { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string SottoTipo { get; set; }
        public decimal NumeroOre { get; set; }
        public decimal Importo { get; set; }
    }

    public class TabulatoCIGCantiereStampa : TabulatoCIGStampa
    {
        public int IdCantiere { get; set; }
        public string Cantiere { get; set; }
    }
}
