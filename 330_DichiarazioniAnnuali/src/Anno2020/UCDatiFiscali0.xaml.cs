using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali0.xaml
    /// </summary>
    public partial class UCDatiFiscali0 : UserControl
    {
        public UCDatiFiscali0()
        {
            // Loads the XAML, which here is just an empty Grid.
            InitializeComponent();
        }
    }
}
