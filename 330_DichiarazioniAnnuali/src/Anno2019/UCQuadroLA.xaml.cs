using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// The XAML declares no elements, so InitializeComponent only loads the empty markup for
        /// this control.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
