using System.Windows;
using System.Windows.Controls;
using Controlli;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// Sets no DataContext, so bindings use the context inherited from bridator host.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
