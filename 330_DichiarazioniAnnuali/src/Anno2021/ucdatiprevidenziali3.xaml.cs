using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2018;
using Controlli;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiPrevidenziali3 : UserControl
    {
        #region Costruttore

        /// <summary>
        /// Loads the XAML layout for this section panel. Bridator named elements are null until this
        /// call.
        /// </summary>
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }
        #endregion
    }
}
