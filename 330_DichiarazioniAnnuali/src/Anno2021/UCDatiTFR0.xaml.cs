using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiTFR0 : UserControl
    {
        public UCDatiTFR0()
        {
            // With no code-behind logic, this control's content comes entirely from bridator XAML.
            InitializeComponent();
        }
    }
}
