/*
 * Loads a XAML-defined annotations view; its list's selection handler is wired but performs no
 * action, so selecting an item changes nothing here.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2020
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
