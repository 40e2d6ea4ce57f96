/*
 * Binds the bank control to the view model and forwards clicks and selection changes to it,
 * keeping the list's scroll position and selection on the bank the model chose.
 */
using Banche.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;

namespace Banche
{
    public partial class UCBanche : UserControl
    {
        BancheVVM model = null;
        public UCBanche(BancheVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Banche");
        }

        private void lvwBanche_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectedItem is null when the selection is cleared; GetFiliali then returns without
            // changing the branches.
            model.BancaSelezionata = (Model.Banche)lvwBanche.SelectedItem;
            model.GetFiliali();
        }

        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            Model.Banche banca = model.PosizionaBanca();
            if (banca == null) return;
            var source = lvwBanche.ItemsSource as ObservableCollection<Model.Banche>;
            int indice = source.IndexOf(banca);
            lvwBanche.ScrollIntoView(lvwBanche.Items[indice]);
            // Setting SelectedItem raises SelectionChanged, which refilters the branches for this
            // bank.
            lvwBanche.SelectedItem = banca;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The import button is hidden unless debug mode is on or the licence equals one fixed
            // value; Hidden keeps its layout space.
            if (!Libreria.InfoGlobali.ModalitaDebug && Libreria.InfoGlobali.LicenzaUso != "9999") btnCaricaBanche.Visibility = Visibility.Hidden;
        }

        private void CaricaBanche_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaBanche();
        }
    }
}
