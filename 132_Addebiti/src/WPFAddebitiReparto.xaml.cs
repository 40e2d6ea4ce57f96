/*
 * Dialog bound to the shared AddebitiVVM view model. Both buttons only close the window; the code
 * behind calls no model operation.
 */
using Addebiti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per WPFAddebitiReparto.xaml
    /// </summary>
    public partial class WPFAddebitiReparto : Window
    {
        AddebitiVVM model = null;
        public WPFAddebitiReparto()
        {
            InitializeComponent();
        }
        public WPFAddebitiReparto(AddebitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The XAML bindings read from the given model through this DataContext.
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
    }
}
