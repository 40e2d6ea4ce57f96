using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2019;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali10 : UserControl
    {
        #region Costruttore

        /// <summary>
        /// Loads this section's XAML layout. Bridator named elements are null before this call.
        /// </summary>
        public UCDatiFiscali10()
        {

            InitializeComponent();
        }
        #endregion
    }
}
