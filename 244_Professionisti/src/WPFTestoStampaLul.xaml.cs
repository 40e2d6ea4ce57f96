/*
 * Dialog that binds to itself so Testo is available to the XAML, shows the given text for editing,
 * and returns DialogResult true on OK. Focus goes to the text box on load.
 */
using System.Windows;
using System.Windows.Controls;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per WPFTestoStampaLul.xaml
    /// </summary>
    public partial class WPFTestoStampaLul : Window
    {
        string testo;

        public string Testo { get => testo; set => testo = value; }

        public WPFTestoStampaLul(string testoorigine)
        {
            InitializeComponent();
            this.DataContext = this;
            Testo = testoorigine;
            // Null or empty input leaves the text box with its XAML content instead of clearing
            // it.
            if (!string.IsNullOrEmpty(testoorigine))
                txtTesto.Text = testoorigine;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtTesto.Focus();
        }
    }
}
