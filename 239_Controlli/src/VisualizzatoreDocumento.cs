using System.IO;
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    /// <summary>
    /// Shows a document (a file path, or the document's own text) in a browser, with a button
    /// that asks the host window to close.
    /// </summary>
    public class VisualizzatoreDocumento : UserControl
    {
        private readonly WebBrowser browser = new WebBrowser();
        private string documento;

        public event Action OnCloseEvent;

        public VisualizzatoreDocumento()
        {
            var chiudi = new Button { Content = "Chiudi", Width = 75, Margin = new Thickness(4) };
            chiudi.Click += (s, e) => OnCloseEvent?.Invoke();
            var pannello = new DockPanel();
            DockPanel.SetDock(chiudi, Dock.Bottom);
            pannello.Children.Add(chiudi);
            pannello.Children.Add(browser);
            Content = pannello;
        }

        public string Documento
        {
            get { return documento; }
            set
            {
                documento = value;
                if (string.IsNullOrEmpty(value))
                    return;
                if (File.Exists(value))
                    browser.Navigate(new Uri(Path.GetFullPath(value)));
                else
                    browser.NavigateToString(value);
            }
        }
    }
}
