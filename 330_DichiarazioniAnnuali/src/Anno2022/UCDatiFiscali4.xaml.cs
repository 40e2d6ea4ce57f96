using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali4.xaml
    /// </summary>
    public partial class UCDatiFiscali4 : UserControl
    {
        /// <summary>
        /// Loads the XAML layout, an empty Grid. The control keeps no other state.
        /// </summary>
        public UCDatiFiscali4()
        {
            InitializeComponent();
        }
    }
}
