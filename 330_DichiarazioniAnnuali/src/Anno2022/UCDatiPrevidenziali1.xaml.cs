using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali1.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali1 : UserControl
    {
        /// <summary>
        /// Builds the second pension-contribution section from bridator XAML; this control holds no
        /// logic of bridator own.
        /// </summary>
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }
    }
}
