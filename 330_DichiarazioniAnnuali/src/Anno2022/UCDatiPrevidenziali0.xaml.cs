using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali0.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali0 : UserControl
    {
        /// <summary>
        /// Builds the first pension-contribution section from bridator XAML; this control holds no logic
        /// of bridator own.
        /// </summary>
        public UCDatiPrevidenziali0()
        {
            InitializeComponent();
        }
    }
}
