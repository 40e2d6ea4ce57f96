using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2019;
using Controlli;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali0 : UserControl
    {
        #region Costruttore

        /// <summary>
        /// Loads the XAML layout for this section panel. Bridator named elements are null until
        /// InitializeComponent has run.
        /// </summary>
        public UCDatiFiscali0()
        {
            InitializeComponent();
        }
        #endregion
    }
}
