using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali9.xaml
    /// </summary>
    public partial class UCDatiFiscali9 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali9.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali9()
        {
            InitializeComponent();
        }
    }
}
