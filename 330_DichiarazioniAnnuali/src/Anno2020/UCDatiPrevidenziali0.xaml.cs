using System.Windows;
using System.Windows.Controls;
using Controlli;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali0.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali0 : UserControl
    {
        /// <summary>
        /// Sets no DataContext, so bridator bindings use the context inherited from the hosting element.
        /// </summary>
        public UCDatiPrevidenziali0()
        {
            InitializeComponent();
        }
    }
}
