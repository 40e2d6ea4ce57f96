using Controlli;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali7.xaml
    /// </summary>
    public partial class UCDatiFiscali7 : UserControl
    {
        /// <summary>
        /// Sets no DataContext, so bridator bindings use the context inherited from the hosting element.
        /// </summary>
        public UCDatiFiscali7()
        {
            InitializeComponent();
        }
    }
}
