using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali3.xaml
    /// </summary>
    public partial class UCDatiFiscali3 : UserControl
    {
        /// <summary>
        /// Loads the XAML layout, an empty Grid. The control keeps no other state.
        /// </summary>
        public UCDatiFiscali3()
        {
            InitializeComponent();
        }
    }
}
