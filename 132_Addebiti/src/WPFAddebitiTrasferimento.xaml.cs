/*
 * Transfer dialog bound to the shared AddebitiVVM view model. OK and Annulla both just close the
 * window, and the code behind calls no model operation.
 */
using Addebiti.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per WPFAddebitiTrasferimento.xaml
    /// </summary>
    public partial class WPFAddebitiTrasferimento : Window
    {
        AddebitiVVM model = null;
        public WPFAddebitiTrasferimento()
        {
            InitializeComponent();
        }

        public WPFAddebitiTrasferimento(AddebitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // This DataContext ties the XAML bindings to the passed model.
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focusing the reason box on load lets typing start there without a click.
            txtMotivo.Focus();
        }
    }
}
