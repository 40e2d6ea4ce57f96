using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali1.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali1 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiPrevidenziali1.xaml; no named elements are
        /// declared there.
        /// </summary>
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }
       
    }
}
