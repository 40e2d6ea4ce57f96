/*
 * Correction variant of the goods form, bound to the shared IntrastatVVM and registered as
 * model.UCIABR. When its fields lose focus, its handlers copy the chosen nomenclature code into
 * IntrastatCorrente or run the model's VAT-number check.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatAcquistiBeniRettifiche.xaml
    /// </summary>
    public partial class UCIntrastatAcquistiBeniRettifiche : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatAcquistiBeniRettifiche(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCIABR = this;
        }

        #region Events

        private void cmbNomenclatura_LostFocus(object sender, RoutedEventArgs e)
        {
            // The record is updated only when focus leaves the combo. swUS is turned on for codes
            // with a supplementary unit but is not turned off here.
            if (model.Nomenclatura != null)
            {
                model.IntrastatCorrente.NomenclaturaCombinata = model.Nomenclatura.CodiceNomenclatura;
                if (!string.IsNullOrEmpty(model.Nomenclatura.UnitaSupplementare)) model.swUS = true;
            }
            else model.IntrastatCorrente.NomenclaturaCombinata = null;
        }

        private void PartitaIva_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ctrPartitaIva();
        }
        #endregion

    }
}
