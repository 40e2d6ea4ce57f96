using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali7.xaml
    /// </summary>
    public partial class UCDatiFiscali7 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali7.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali7()
        {
            InitializeComponent();
        }
    }
}
