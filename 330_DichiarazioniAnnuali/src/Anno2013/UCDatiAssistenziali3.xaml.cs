using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali3.xaml
    /// </summary>
    public partial class UCDatiAssistenziali3 : UserControl
    {
        /// <summary>
        /// Only loads the markup, with no logic of bridator own.
        /// </summary>
        public UCDatiAssistenziali3()
        {
            InitializeComponent();
        }
    }
}
