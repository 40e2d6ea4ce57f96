/*
 * Code-behind for a section panel. The constructor loads the XAML layout, and its named elements
 * stay null until InitializeComponent has run.
 */
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using ControlliTelematici;
using ControlliTelematici.ControlliModelli.Anno2019;
using LibreriaPDF.avanzate.DatiPAGU;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali4 : UserControl
    {
        #region Costruttore

        public UCDatiFiscali4()
        {
            InitializeComponent();
        }

        #endregion
    }
}
