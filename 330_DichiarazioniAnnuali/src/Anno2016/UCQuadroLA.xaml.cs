using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCQuadroLA.xaml; the markup holds no named elements.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
