using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali2.xaml
    /// </summary>
    public partial class UCDatiFiscali2 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali2.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali2()
        {
            InitializeComponent();
        }
    }
}
