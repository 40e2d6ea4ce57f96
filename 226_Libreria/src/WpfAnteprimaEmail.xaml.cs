using System.Windows;

namespace Libreria
{
    /// <summary>
    /// Shows an e-mail body (HTML, with its bookmarks already replaced) as it will be sent.
    /// </summary>
    public partial class WpfAnteprimaEmail : Window
    {
        public WpfAnteprimaEmail(string body)
        {
            InitializeComponent();
            browser.NavigateToString(body);
        }
    }
}
