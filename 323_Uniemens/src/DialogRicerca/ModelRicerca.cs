namespace Uniemens.DialogRicerca
{
    /// <summary>
    /// A code/description row shown by the search dialog.
    /// </summary>
    public class ModelRicerca
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// Called once the search dialog has closed, with the dialog itself.
    /// </summary>
    public delegate void DialogClosed(IUniemensModalDialogHost dialogHost);

    /// <summary>
    /// The modal search dialog as the view model sees it: its title, the hosted list, how it
    /// closed, and showing it with the callback that reads the choice.
    /// </summary>
    public interface IUniemensModalDialogHost
    {
        string Title { set; }
        System.Windows.Controls.UserControl HostedContent { get; }
        bool? DialogResult { get; }
        void Show(DialogClosed closedCallback);
    }
}
