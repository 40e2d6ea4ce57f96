using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali3.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali3 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiPrevidenziali3.xaml; no named elements are
        /// declared there.
        /// </summary>
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }
    }
}
