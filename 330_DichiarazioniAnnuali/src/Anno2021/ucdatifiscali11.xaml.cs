using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2019;
using Controlli;
using ControlliTelematici;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali11 : UserControl
    {
        #region Costruttore

        /// <summary>
        /// Loads this section's XAML layout and creates bridator named elements. They are null before
        /// this call.
        /// </summary>
        public UCDatiFiscali11()
        {
            InitializeComponent();
        }
        #endregion
    }
}
