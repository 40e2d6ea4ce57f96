/*
 * Correction form for goods, bound to the shared IntrastatVVM and stored as model.UCICBR. Leaving
 * the nomenclature combo copies its code into IntrastatCorrente, and leaving a VAT field asks the
 * model to validate it.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatCessioneBeniRettifiche.xaml
    /// </summary>
    public partial class UCIntrastatCessioneBeniRettifiche : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCessioneBeniRettifiche(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCICBR = this;
        }

        #region Events

        private void cmbNomenclatura_LostFocus(object sender, RoutedEventArgs e)
        {
            // Nothing is written while the user browses the combo, only when focus leaves it. A
            // code with a supplementary unit switches swUS on, and this handler has no path that
            // switches it off.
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
