using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2019;
using Controlli;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiPrevidenziali0 : UserControl
    {
        #region Costruttore

        /// <summary>
        /// Loads the XAML layout for this section panel. Bridator named elements are null until this
        /// call.
        /// </summary>
        public UCDatiPrevidenziali0()
        {
            InitializeComponent();
        }
        #endregion
    }
}
