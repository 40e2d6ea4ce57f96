using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali4.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali4 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiPrevidenziali4.xaml; no named elements are
        /// declared there.
        /// </summary>
        public UCDatiPrevidenziali4()
        {
            InitializeComponent();
        }
    }
}
