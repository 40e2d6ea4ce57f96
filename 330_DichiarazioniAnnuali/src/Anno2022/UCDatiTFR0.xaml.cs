using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl
    {
        /// <summary>
        /// Builds the severance-pay section from bridator XAML; this control holds no logic of bridator own.
        /// </summary>
        public UCDatiTFR0()
        {
            InitializeComponent();
        }
    }
}
