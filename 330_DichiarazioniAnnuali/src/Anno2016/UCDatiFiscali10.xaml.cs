using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali10.xaml
    /// </summary>
    public partial class UCDatiFiscali10 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali10.xaml; the markup declares no named
        /// elements, so this class exposes none.
        /// </summary>
        public UCDatiFiscali10()
        {
            InitializeComponent();

        }
       
    }
}
