/*
 * Goods form registered as model.UCICB and bound to the shared IntrastatVVM. It moves the picked
 * nomenclature code into IntrastatCorrente on focus loss and runs ctrPartitaIva when a VAT field
 * is left. It also reloads a model list through CaricaListaNaturaB on each nature-list change.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatCessioneBeni.xaml
    /// </summary>
    public partial class UCIntrastatCessioneBeni : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCessioneBeni(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCICB = this;
        }

        #region Events

        private void cmbNomenclatura_LostFocus(object sender, RoutedEventArgs e)
        {
            // A null pick clears NomenclaturaCombinata. swUS becomes true when the code carries a
            // UnitaSupplementare and otherwise keeps its current value.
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

        private void lstNatura_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaListaNaturaB();
        }
        #endregion

    }
}
