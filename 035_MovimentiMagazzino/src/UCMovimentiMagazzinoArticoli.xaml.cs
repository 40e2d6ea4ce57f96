/*
 * Code-behind for the per-article movements view, sharing the same view model as the main view and
 * registering itself as its UCMA. Each time it loads, it swaps in a fresh filter control with the
 * row-description field hidden and disabled. Selecting a row by double-click or Enter opens that
 * movement by its Id.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System.Data.SqlClient;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using LibreriaMagazzino;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCMovimentiMagazzinoArticoli.xaml
    /// </summary>
    public partial class UCMovimentiMagazzinoArticoli : UserControl
    {
        MovimentiMagazzinoVVM model = null;

        /// <summary>
        /// This parameterless constructor skips InitializeComponent, so the control has no content
        /// and no view model. Bridator Loaded and click handlers would fail.
        /// </summary>
        public UCMovimentiMagazzinoArticoli()
        {
        }
        public UCMovimentiMagazzinoArticoli(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The view model is both the stored reference and the binding source for the control's
            // own bindings.
            DataContext = model;
            model.UCMA = this;
            // The article search control binds to bridator own sub-model instead of inheriting this
            // control's DataContext.
            Cra.DataContext = this.model.Cra;
            // Refreshes the search control after its DataContext is reassigned.
            Cra.AggiornaDataContext();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageArticolo();
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Runs on every load: the previous filter control is removed and a new one replaces
            // the view model's UCMF, so earlier filter state is not kept.
            grdFiltri.Children.Clear();
            model.UCMF =  new UCMovimentiMagazzinoFiltri(model);
            model.UCMF.lbldscrrigo.Visibility = Visibility.Hidden;
            model.UCMF.txtdscrrigo.Visibility = Visibility.Hidden;
            model.UCMF.txtdscrrigo.IsEnabled = false;
            grdFiltri.Children.Add(model.UCMF);
            model.UCMF.txtDallaData.Focus();
        }

        private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstMovimenti.SelectedItem == null) return;
            // The selected item must be a Movimentiarticolo; the cast throws for any other type.
            model.ModificaMovimento(((Movimentiarticolo)lstMovimenti.SelectedItem).Id);
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiMovimentiArticolo();
        }

        private void lstMovimenti_KeyDown(object sender, KeyEventArgs e)
        {
            if(e.Key==Key.Enter)
            {
                if (lstMovimenti.SelectedItem == null) return;
                model.ModificaMovimento(((Movimentiarticolo)lstMovimenti.SelectedItem).Id);
            }
        }
    }




}
