/*
 * Code-behind for a WPF user control whose constructor only runs InitializeComponent, so all of
 * its content comes from the markup file.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {
        public UCAnnotazioni0()
        {
            InitializeComponent();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }
    }
}
