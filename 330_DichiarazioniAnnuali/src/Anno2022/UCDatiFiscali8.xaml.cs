using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali8.xaml
    /// </summary>
    public partial class UCDatiFiscali8 : UserControl
    {
        /// <summary>
        /// Loads the XAML layout, an empty Grid. The control keeps no other state.
        /// </summary>
        public UCDatiFiscali8()
        {
            InitializeComponent();
        }
    }
}
