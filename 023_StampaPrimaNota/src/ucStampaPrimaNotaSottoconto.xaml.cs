/*
 * Code-behind for the sub-account counterpart panel: it uses the shared view model as its data
 * context, registers itself on the model as UCSPNSO, and moves focus to the account counterpart
 * combo once loaded.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using StampaPrimaNota.VVModel;

namespace StampaPrimaNota
{
    /// <summary>
    /// Logica di interazione per ucStampaPrimaNotaSottoconto.xaml
    /// </summary>
    public partial class UCStampaPrimaNotaSottoconto : UserControl
    {
        StampaPrimaNotaVVM model = null;
        public UCStampaPrimaNotaSottoconto(StampaPrimaNotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCSPNSO = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbContropartitaConto.Focus();
        }
    }
}
