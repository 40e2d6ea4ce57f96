/*
 * Plain data holder with auto-properties: unlike the other models, it raises no change
 * notification and has no validation.
 */
namespace LibreriaContabilita.Model
{
    public class Settoriattivita
    {
        #region Campi
        #endregion
        #region Proprietà
        public short Id { get; set; }
        public string Codice { get; set; }
        public string? Descrizione { get; set; }
        public int? ContoCliente { get; set; }
        public int? ContoFornitore { get; set; }
        public int? ContoSocio { get; set; }

        #endregion
    }

}
