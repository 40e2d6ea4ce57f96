/*
 * Code-behind for a WPF user control whose constructor only loads its XAML.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    public partial class UCDatiFiscali1 : UserControl
    {
        public UCDatiFiscali1()
        {
            InitializeComponent();

        }
    }
}
