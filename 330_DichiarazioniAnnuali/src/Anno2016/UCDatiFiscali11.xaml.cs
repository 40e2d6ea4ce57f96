using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali11.xaml
    /// </summary>
    public partial class UCDatiFiscali11 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali11.xaml; no named elements are declared
        /// there.
        /// </summary>
        public UCDatiFiscali11()
        {
            InitializeComponent();

        }
       
    }
}
