/*
 * Holds one bank account of a registry entry; the bills view model loads the company's accounts
 * into its ListaIban list.
 */
namespace GestioneEffetti.Model
{
    public class Conticorrenti
    {

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public string Iban { get; set; }

        public string Banca { get; set; }

        public bool? swPredefinito { get; set; }

        public string Intestatario { get; set; }

        public string Swift { get; set; }

        public string Bic { get; set; }

    }
}
