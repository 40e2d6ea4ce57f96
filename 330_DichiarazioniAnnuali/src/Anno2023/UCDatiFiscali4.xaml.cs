using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali4.xaml
    /// </summary>
    public partial class UCDatiFiscali4 : UserControl
    {
        /// <summary>
        /// Only loads the layout from the XAML; the screen gets bridator data from whatever DataContext
        /// it inherits.
        /// </summary>
        public UCDatiFiscali4()
        {
            InitializeComponent();
        }
    }
}
