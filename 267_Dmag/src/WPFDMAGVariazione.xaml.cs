/*
 * Dialog over a DmagVVM taken from its DataContext: Ok closes it, Azzera zeroes the entries of
 * ListaDMAGVariazione.
 */
using Dmag.VVModel;
using System.Windows;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per WPFDMAGVariazione.xaml
    /// </summary>
    public partial class WPFDMAGVariazione : Window
    {
        public WPFDMAGVariazione()
        {
            InitializeComponent();
        }

        /// <summary>
        /// evento cmdOk
        /// </summary>
        private void cmdOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// evento cmdAzzera
        /// </summary>
        private void cmdAzzera_Click(object sender, RoutedEventArgs e)
        {
            // The caller must set DataContext to a DmagVVM before Azzera is pressed.
            DmagVVM vm = this.DataContext as DmagVVM;
            foreach (Model.DMAGVariazione DMAGVar in vm.ListaDMAGVariazione)
            {
                // Each variation gets its day count and pay for all three months set to zero.
                DMAGVar.GiorniMese1 = 0;
                DMAGVar.RetribuzioneMese1 = 0;
                DMAGVar.GiorniMese2 = 0;
                DMAGVar.RetribuzioneMese2 = 0;
                DMAGVar.GiorniMese3 = 0;
                DMAGVar.RetribuzioneMese3 = 0;
            }
        }
    }
}
