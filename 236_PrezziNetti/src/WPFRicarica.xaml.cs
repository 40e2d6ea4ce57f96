using PrezziNetti.VVModel;
using System.Windows;

namespace PrezziNetti
{
    /// <summary>
    /// Asks the markup of the list's prices (RicaricaArticoli); closed without Ok, the percentage
    /// is left at 0, which the caller takes as no markup.
    /// </summary>
    public partial class WPFRicarica : Window
    {
        PrezziNettiVVM model = null;

        public WPFRicarica(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtPercentuale.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }

        private void Window_Closed(object sender, System.EventArgs e)
        {
            if (DialogResult != true) model.RicaricaArticoli.PercentualeRicarica = 0;
        }
    }
}
