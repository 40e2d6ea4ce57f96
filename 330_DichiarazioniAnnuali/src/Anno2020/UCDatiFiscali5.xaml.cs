using Controlli;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali5.xaml
    /// </summary>
    public partial class UCDatiFiscali5 : UserControl
    {
        /// <summary>
        /// Sets no DataContext, so bridator bindings use the context inherited from the hosting element.
        /// </summary>
        public UCDatiFiscali5()
        {
            InitializeComponent();
        }
    }
}
