/*
 * Plain record of a customer's company and contact data, keyed by an id, a licence number and a
 * company id. It holds tax codes, a postal address, two email addresses, and separate name, role,
 * phone and email sets for a representative and for a contact person. The two nullable flags at
 * the end record a sent state and an activated state.
 */
namespace LibreriaWeb
{
    public class DatiClienteFE
    {
        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public int IdAzienda { get; set; }
        public string? RagionprineVane { get; set; }
        public string? PartitaIva { get; set; }
        public string? CodiceFiscale { get; set; }
        public string? Indirizzo { get; set; }
        public string? CAP { get; set; }
        public string? Localita { get; set; }
        public string? Provincia { get; set; }
        public string? EmailPec { get; set; }
        public string? Email { get; set; }
        /// <summary>
        /// Representative details run through the next three properties, in name, role, phone,
        /// email order.
        /// </summary>
        public string? CognomeNomeRappresentante { get; set; }
        public string? RuoloRappresentante { get; set; }
        public string? TelefonoRappresentante { get; set; }
        public string? EmailRappresentante { get; set; }
        /// <summary>
        /// The contact person's set lists email before phone, unlike the representative's set
        /// above.
        /// </summary>
        public string? CognomeNomeReferente { get; set; }
        public string? RuoloReferente { get; set; }
        public string? EmailReferente { get; set; }
        public string? TelefonoReferente { get; set; }
        public bool? swInviato { get; set; }
        public bool? swAttivato { get; set; }
    }
}
