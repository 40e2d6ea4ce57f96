using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali2.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali2 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiPrevidenziali2.xaml; no named elements are
        /// declared there.
        /// </summary>
        public UCDatiPrevidenziali2()
        {
            InitializeComponent();
        }
       
    }
}
