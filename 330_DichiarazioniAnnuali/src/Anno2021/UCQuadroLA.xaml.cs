using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2021 {
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl {
        public UCQuadroLA() {
            // Loads the XAML layout; this control holds no state of bridator own.
            InitializeComponent();
        }
    }
}
