/*
 * Correction version of the services form, registered as model.UCICSR on the shared IntrastatVVM.
 * Leaving the CPA 2008 combo syncs CodiceServizio, and leaving a VAT field triggers the model's
 * ctrPartitaIva check.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatCessioneServiziRettifiche.xaml
    /// </summary>
    public partial class UCIntrastatCessioneServiziRettifiche : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCessioneServiziRettifiche(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCICSR = this;
        }

        #region Events

        private void cmbCpa2008_LostFocus(object sender, RoutedEventArgs e)
        {
            // The record takes the combo's current Codice when focus leaves, and null when nothing
            // is selected.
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
