/*
 * Holds an ordering number, a document number string, a document date and a decimal amount.
 */
namespace ContabilizzazioneDistinte.Model
{
    public class StampaDistintaDocumenti
    {
        public int Ordine { get; set; }

        public string NumeroDocumento { get; set; }

        public DateTime DataDocumento { get; set; }

        public decimal ImportoScadenza { get; set; }
    }
}
