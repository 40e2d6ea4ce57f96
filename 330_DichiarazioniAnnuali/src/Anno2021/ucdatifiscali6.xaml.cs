using System.Windows;
using System.Windows.Controls;
using Controlli;
using ControlliTelematici.ControlliModelli.Anno2019;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali6 : UserControl
    {
        #region Costruttore
        /// <summary>
        /// Loads the XAML layout for this section panel. Bridator named elements are null until this
        /// call.
        /// </summary>
        public UCDatiFiscali6()
        {
            InitializeComponent();
        }
        #endregion
    }
}
