/*
 * Code-behind for a WPF user control whose constructor only loads its XAML.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    public partial class UCDatiFiscali10 : UserControl
    {
        public UCDatiFiscali10()
        {
            InitializeComponent();

        }
    }
}
