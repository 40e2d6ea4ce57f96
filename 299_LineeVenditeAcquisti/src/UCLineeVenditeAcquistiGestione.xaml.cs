/*
 * Code-behind for the edit form, which binds to the same view model as the list and registers
 * itself in it. It focuses the description when loaded and hands exit to the model, which reloads
 * the list and returns to the previous page.
 */
using LineeVenditeAcquisti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace LineeVenditeAcquisti
{
    /// <summary>
    /// Logica di interazione per UCLineeVenditeAcquistiGestione.xaml
    /// </summary>
    public partial class UCLineeVenditeAcquistiGestione : UserControl
    {
        LineeVenditeAcquistiVVM model = null;
        public UCLineeVenditeAcquistiGestione()
        {
        }

        public UCLineeVenditeAcquistiGestione( LineeVenditeAcquistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;

            model.UCFSG = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
