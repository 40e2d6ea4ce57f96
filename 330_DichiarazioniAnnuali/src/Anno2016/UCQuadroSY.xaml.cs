using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {
        /// <summary>
        /// quadro SY
        /// </summary>
        public VVModel.DichiarazioniAnnualiVVM model { get; set; }

        public UCQuadroSY()
        {
            // Only builds the visual tree. The model property is set by whoever creates the
            // screen.
            this.InitializeComponent();
        }
    }
}
