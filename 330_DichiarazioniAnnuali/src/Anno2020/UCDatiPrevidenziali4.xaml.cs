using Controlli;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali4.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali4 : UserControl
    {
        /// <summary>
        /// Sets no DataContext, so bridator bindings use the context inherited from the hosting element.
        /// </summary>
        public UCDatiPrevidenziali4()
        {
            InitializeComponent();
        }
    }
}
