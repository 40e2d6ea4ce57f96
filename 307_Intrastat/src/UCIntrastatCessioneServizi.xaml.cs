/*
 * Services form stored as model.UCICS on the shared IntrastatVVM that serves as its DataContext.
 * On focus loss it puts the CPA 2008 code into IntrastatCorrente.CodiceServizio or calls
 * ctrPartitaIva.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatCessioneServizi.xaml
    /// </summary>
    public partial class UCIntrastatCessioneServizi : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCessioneServizi(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCICS = this;
        }

        #region Events

        private void cmbCpa2008_LostFocus(object sender, RoutedEventArgs e)
        {
            // Clearing the combo also clears CodiceServizio, so the record never keeps a code the
            // combo no longer shows.
            if (model.Cpa2008 != null)
                model.IntrastatCorrente.CodiceServizio = model.Cpa2008.Codice;
            else
                model.IntrastatCorrente.CodiceServizio = null;
        }

        private void PartitaIva_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ctrPartitaIva();
        }
        #endregion

    }
}
