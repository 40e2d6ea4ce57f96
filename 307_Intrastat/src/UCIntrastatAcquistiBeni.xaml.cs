/*
 * Form code-behind that binds to the shared IntrastatVVM and registers itself as model.UCIAB. When
 * its fields lose focus, it writes the picked nomenclature code into IntrastatCorrente or asks the
 * model to check the VAT number. A change in the nature list reloads a model list.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatAcquistiBeni.xaml
    /// </summary>
    public partial class UCIntrastatAcquistiBeni : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatAcquistiBeni(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCIAB = this;
        }

        #region Events

        private void cmbNomenclatura_LostFocus(object sender, RoutedEventArgs e)
        {
            // A null selection clears NomenclaturaCombinata. A code whose UnitaSupplementare is
            // non-empty also sets swUS, which this handler never resets.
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
