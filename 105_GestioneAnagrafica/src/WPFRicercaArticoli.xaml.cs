/*
 * Modal picker for articles, backed by a GestioneAnagraficaVVM that loads, filters, sorts and
 * locates the list shown in listView1. The caller sets swFiltroHotel before showing the window,
 * and the flag is passed to the load and filter calls. Selecting a row by button or double-click
 * stores it and closes the window. The ShowDialog wrapper then returns that article, or null when
 * the window is closed without a selection.
 */
using System;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using GestioneAnagrafica.VVModel;
using System.Windows;
using Newtonsoft.Json;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFRicercaArticoli.xaml
    /// </summary>
    public partial class WPFRicercaArticoli : Window
    {
        public bool swFiltroHotel { get; set; }
        GestioneAnagraficaVVM model;
        Model.Articoli? articoloselezionato = null;
        public WPFRicercaArticoli()
        {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            DataContext = model;
        }
        public Model.Articoli ShowDialog()
        {
            base.ShowDialog();
            return articoloselezionato;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        /// <summary>
        /// Jump-to: GetArticolo finds the article matching StringaVaiA, and its index in the bound
        /// collection is used to scroll listView1 before the row is selected. Nothing happens when
        /// the search text is empty or no article matches.
        /// </summary>
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(model.StringaVaiA))
                return;
            var articoli = (this.listView1.ItemsSource as System.Collections.ObjectModel.ObservableCollection<Model.Articoli>);

            Model.Articoli? nuovafiliale = model.GetArticolo();
            if (nuovafiliale == null)
                return;
            int NuovoIndice = articoli.IndexOf(nuovafiliale);
            listView1.ScrollIntoView(listView1.Items[NuovoIndice]);
            this.listView1.SelectedItem = nuovafiliale;
        }
        /// <summary>
        /// After filtering, the list is scrolled back to the top; the count check is needed because
        /// an empty result has no first item.
        /// </summary>
        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraArticoli(swFiltroHotel);
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            SelezionaArticolo();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            SelezionaArticolo();
        }
        /// <summary>
        /// Without a selected row the call is ignored and the window stays open.
        /// </summary>
        private void SelezionaArticolo()
        {
            if (listView1.SelectedItem == null)
                return;
            articoloselezionato = listView1.SelectedItem as Model.Articoli;
            Close();
        }
        /// <summary>
        /// Articles are loaded only on Loaded, so a swFiltroHotel value set by the caller after
        /// construction is honoured.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            model.Getarticoli(swFiltroHotel);
            txtCodice.Focus();
        }
        private void cmbTiporicerca_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.OrdinaArticoli();
        }
        /// <summary>
        /// The as cast leaves the producer filter null when the combo has no Produttori selected.
        /// FiltriArticoli then reruns the filtering with the hotel flag.
        /// </summary>
        private void FiltraPerProduttore(object sender, SelectionChangedEventArgs e)
        {
            model.ProduttoreFiltro = cmbProduttori.SelectedItem as Model.Produttori;
            model.FiltriArticoli(swFiltroHotel); 
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);

        }
        /// <summary>
        /// Same pattern as the producer filter, applied to the goods group.
        /// </summary>
        private void FiltraPerGruppoMerce(object sender, SelectionChangedEventArgs e)
        {
            model.GruppoMerceFiltro = cmbGruppimerce.SelectedItem as Model.GruppiMerce;
            model.FiltriArticoli(swFiltroHotel);
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);

        }
    }
}
