/*
 * Correction counterpart of the services form, registered as model.UCIASR on the shared
 * IntrastatVVM it binds to. Leaving the CPA 2008 combo writes its code into the current record,
 * and leaving a VAT field runs ctrPartitaIva.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatAcquistiServiziRettifiche.xaml
    /// </summary>
    public partial class UCIntrastatAcquistiServiziRettifiche : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatAcquistiServiziRettifiche(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCIASR = this;
        }

        #region Events

        private void cmbCpa2008_LostFocus(object sender, RoutedEventArgs e)
        {
            // The copy happens on LostFocus, so the record changes once the user leaves the combo;
            // an empty selection sets CodiceServizio to null.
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
