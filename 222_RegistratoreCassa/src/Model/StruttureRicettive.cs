/*
 * Plain Id and Descrizione pair, using auto-properties without change notification.
 */
namespace RegistratoreCassa.Model {
    public class StruttureRicettive {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
