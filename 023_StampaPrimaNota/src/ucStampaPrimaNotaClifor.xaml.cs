/*
 * Code-behind for the customer and supplier counterpart panel: it uses the shared view model as
 * its data context, registers itself on the model as UCSPNCF, and moves focus to the counterpart
 * combo once loaded.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using StampaPrimaNota.VVModel;

namespace StampaPrimaNota
{
    /// <summary>
    /// Logica di interazione per ucStampaPrimaNotaClifor.xaml
    /// </summary>
    public partial class UCStampaPrimaNotaClifor : UserControl
    {
        StampaPrimaNotaVVM model = null;
        public UCStampaPrimaNotaClifor(StampaPrimaNotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCSPNCF = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbContropartitaClifor.Focus();
        }
    }
}
