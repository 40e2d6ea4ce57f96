using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali0.xaml
    /// </summary>
    public partial class UCDatiAssistenziali0 : UserControl
    {
        /// <summary>
        /// Only loads the markup, with no logic of bridator own.
        /// </summary>
        public UCDatiAssistenziali0()
        {
            InitializeComponent();
        }
    }
}
