using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali2.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali2 : UserControl
    {
        /// <summary>
        /// Has no data or handlers of bridator own. Layout and bindings live in the XAML, and the data
        /// context is inherited from the host.
        /// </summary>
        public UCDatiPrevidenziali2()
        {
            InitializeComponent();
        }
    }
}
