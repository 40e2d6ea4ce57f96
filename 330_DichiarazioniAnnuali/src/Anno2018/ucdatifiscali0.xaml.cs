using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCDatiFiscali0.xaml
    /// </summary>
    public partial class UCDatiFiscali0 : UserControl
    {
        /// <summary>
        /// Builds the empty grid declared in the XAML for this part.
        /// </summary>
        public UCDatiFiscali0()
        {
            InitializeComponent();
        }
    }
}
