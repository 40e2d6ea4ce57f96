using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014
{
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// Only loads the markup; this section has no handlers.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
