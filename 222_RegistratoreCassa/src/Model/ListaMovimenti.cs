/*
 * Carries one text line in rigo, with no notification or validation.
 */
namespace RegistratoreCassa.Model {

    public class ListaMovimenti {
        public string rigo { get; set; }
    }
}
