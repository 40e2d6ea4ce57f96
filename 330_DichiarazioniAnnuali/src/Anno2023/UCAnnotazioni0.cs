/*
 * Code-behind for a WPF user control whose constructor loads its XAML layout. Its ListView
 * selection handler has an empty body, so selecting an entry changes no state.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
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

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            
        }
    }
}
