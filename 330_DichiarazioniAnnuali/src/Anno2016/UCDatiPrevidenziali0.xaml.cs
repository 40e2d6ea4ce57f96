using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali0.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali0 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiPrevidenziali0.xaml; no named elements are
        /// declared there.
        /// </summary>
        public UCDatiPrevidenziali0()
        {
            InitializeComponent();
        }
    }
}
