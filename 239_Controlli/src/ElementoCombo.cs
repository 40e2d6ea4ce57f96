/*
 * Pairs a display text with a property name, both settable strings.
 */
namespace Controlli
{
    public class ElementoCombo
    {
        #region Proprietà

        public string Descrizione { get; set; }

        public string NomeProperty { get; set; }

        #endregion
    }
}
