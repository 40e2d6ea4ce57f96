/*
 * Code-behind for the family-members view. The check-box handler marks each click as handled, so
 * the routed event does not bubble to parent elements.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroFamiliari.xaml
    /// </summary>
    public partial class UCRapportiLavoroFamiliari : UserControl
    {
        public UCRapportiLavoroFamiliari()
        {
            InitializeComponent();
        }


        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            e.Handled = true;
        }
    }
}
