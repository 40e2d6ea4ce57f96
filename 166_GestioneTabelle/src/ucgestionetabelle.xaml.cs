/*
 * Forwards the main control's clicks, double-clicks and selection changes to the shared
 * GestioneTabelleVVM, which is also its DataContext, so bindings and handlers use the same
 * instance. Choosing a type in listView1 sets TabellaSelezionata before GetTabelle is called. The
 * search combo reuses that path by setting the same property and the list's selection.
 */
using GestioneTabelle.Model;
using GestioneTabelle.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneTabelle
{
    /// <summary>
    /// Logica di interazione per ucgestionetabelle.xaml
    /// </summary>
    public partial class UCGestioneTabelle : UserControl
    {
        readonly GestioneTabelleVVM model = null;

        public UCGestioneTabelle(GestioneTabelleVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("GestioneTabelle");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTipitabelle();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast as is, so a double-click with nothing selected passes null to
            // ModificaTipitabelle.
            model.ModificaTipitabelle((Tipitabelle)listView1.SelectedItem);
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaTabelle((Tabelle)listView2.SelectedItem);
        }

        private void btnNuovo1_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTabelle();
        }

        /// <summary>
        /// Seleziono la tipoligia di tabella
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The cast yields null when the selection is cleared, so GetTabelle runs only for an
            // actual type.
            model.TabellaSelezionata = (Tipitabelle)listView1.SelectedItem;
            if (model.TabellaSelezionata != null)
                model.GetTabelle();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // There is nothing to apply until the combo has a chosen type.
            if (model.TipoTabellaFiltro == null) return;
            model.TabellaSelezionata = model.TipoTabellaFiltro;
            model.TestoFiltro = string.Empty;
            // When this differs from the current selection, it raises listView1_SelectionChanged,
            // which reassigns TabellaSelezionata and calls GetTabelle for the chosen type.
            listView1.SelectedItem = model.TabellaSelezionata;
            listView1.ScrollIntoView(model.TipoTabellaFiltro);
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiFileContratti();
        }

        private void btnImportSindacati_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiFileSindacati();

        }
    }
}
