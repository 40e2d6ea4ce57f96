using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali5.xaml
    /// </summary>
    public partial class UCDatiFiscali5 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali5.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali5()
        {
            InitializeComponent();

        }
       
    }
}
