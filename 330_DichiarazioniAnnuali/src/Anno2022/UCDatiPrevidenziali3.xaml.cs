using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali3.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali3 : UserControl
    {
        /// <summary>
        /// Builds the fourth pension-contribution section from bridator XAML; this control holds no
        /// logic of bridator own.
        /// </summary>
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }
    }
}
