/*
 * Code-behind for a WPF user control whose constructor loads its XAML layout through
 * InitializeComponent, which creates the named elements.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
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
