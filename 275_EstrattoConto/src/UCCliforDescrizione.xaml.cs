/*
 * A list of statement rows of type ListaEC, bound to the shared view-model. Double-click, or Enter
 * on a selected row, hands that row to ModificaPN. The per-row buttons carry an id in their Tag
 * and route it to LeggiMovimento, Varie.RichiamoDocumenti or LeggiXml. The control registers
 * itself as model.UCECD, which UCEstrattoConto scrolls when swNoDescrizione is false.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using LibreriaContabilita;
using EstrattoConto.Model;
using EstrattoConto.VVModel;

namespace EstrattoConto
{
    public partial class UCEstrattoContoDescrizione : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        public UCEstrattoContoDescrizione(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            model.UCECD = this;
        }

        #endregion

        #region Metodi

        private void lstEC_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected item is cast to ListaEC and passed on as is.
            model.ModificaPN((ListaEC)lstEC.SelectedItem);
        }

        private void lstEC_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                // Enter with nothing selected does nothing, and other keys are ignored entirely.
                if (lstEC.SelectedItem == null) return;
                model.ModificaPN((ListaEC)lstEC.SelectedItem);
            }
        }

        private void btnMM_Click(object sender, RoutedEventArgs e)
        {
            if (sender is Button btn)
            {
                // "as int?" yields null when the Tag is not a boxed int, and then the call is
                // skipped.
                int? idmov = btn.Tag as int?;
                if (idmov != null) model.LeggiMovimento(idmov);
            }
        }

        private void btnDoc_Click(object sender, RoutedEventArgs e)
        {
            if (sender is Button btn)
            {
                int? iddoc = btn.Tag as int?;
                // The nullable id is unwrapped with a cast once the null check has passed.
                if (iddoc != null) Varie.RichiamoDocumenti((int)iddoc);
            }
        }

        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            if (sender is Button btn)
            {
                int? idfe = btn.Tag as int?;
                // The Tag holds the e-invoice id used to read bridator file.
                if (idfe != null) model.LeggiXml(idfe);
            }
        }

        #endregion
    }
}
