using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali8.xaml
    /// </summary>
    public partial class UCDatiFiscali8 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali8.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali8()
        {
            InitializeComponent();
        }
    }
}
