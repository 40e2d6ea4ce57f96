/*
 * Loads its XAML layout and has one selection handler that takes no action, so selecting an item
 * changes nothing in this code.
 */
using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Interaction logic for UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {
        public UCAnnotazioni0()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Runs on every selection change but leaves the selection unprocessed.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }
    }
}
