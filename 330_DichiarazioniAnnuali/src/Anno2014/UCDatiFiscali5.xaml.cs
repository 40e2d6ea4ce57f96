using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014
{
    public partial class UCDatiFiscali5 : UserControl
    {
        /// <summary>
        /// Builds the sixth tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali5() {
            InitializeComponent();
        }
    }
}
