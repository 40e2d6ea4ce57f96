namespace Controlli
{
    /// <summary>
    /// Free text field of the search rows: a Controlli.TextBox of type Standard.
    /// </summary>
    public class TextBoxRicerca : TextBox
    {
        public TextBoxRicerca() : base()
        {
            Tipo = TipoTexbox.Standard;
        }
    }
}
