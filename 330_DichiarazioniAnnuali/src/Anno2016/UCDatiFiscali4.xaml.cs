using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali4.xaml
    /// </summary>
    public partial class UCDatiFiscali4 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali4.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali4()
        {
            InitializeComponent();
        }
    }
}
