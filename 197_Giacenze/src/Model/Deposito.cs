/*
 * Plain data holder for a depot: id, code and description, with no notification.
 */
namespace Giacenze.Model
{
    public class Deposito
    {
        #region Proprietà pubbliche
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        #endregion
    }
}
