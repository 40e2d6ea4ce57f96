using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        /// <summary>
        /// Exposes the single severance-pay section so a host can reach it, for example to scroll
        /// it into view.
        /// </summary>
        public ScrollViewer ParteF0 { get { return partef0; } set { partef0 = value; } }

        /// <summary>
        /// Builds the severance-pay container page from bridator XAML.
        /// </summary>
        public UCDatiTFR()
        {
            InitializeComponent();        
        }
    }
}
