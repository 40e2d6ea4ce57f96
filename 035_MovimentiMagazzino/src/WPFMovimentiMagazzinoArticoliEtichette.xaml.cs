/*
 * Label printing dialog over model.ListaEtichette. The user sets how many labels each item needs,
 * either one item at a time by double-click or all to zero at once, and Print passes the list to
 * model.EtichetteStampa and closes the window. Quantities are written straight onto the items, so
 * the default collection view is refreshed afterwards to redraw the list.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using Libreria;
using LibreriaMagazzino;
using LibreriaModelStampe.Model;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoArticoliEtichette.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliEtichette : Window
    {
        //----------------------------------------------------------------------
        // VARIABILI UTENTE
        //----------------------------------------------------------------------

        private VVModel.MovimentiMagazzinoVVM model = null;

        //----------------------------------------------------------------------
        // COSTRUTTORI
        //----------------------------------------------------------------------
        public WPFMovimentiMagazzinoArticoliEtichette()
        {
        }

        public WPFMovimentiMagazzinoArticoliEtichette(VVModel.MovimentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;


        }
        //----------------------------------------------------------------------

        public void ShowDialog()
        {
            base.ShowDialog();
        }


        //--------------------------------------------------------------------------
        // ROUTINE
        //--------------------------------------------------------------------------

        //--------------------------------------------------------------------------
        // EVENTI LETTURE SCRITTURA
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The model prints from the list as edited in this window; the window closes right
            // after the call returns.
            model.EtichetteStampa();


            this.Close();
        }

        private void lstEtichette_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Nothing happens when there is no selection or the selected item is not an Etichette.
            Etichette ZEtichetta = lstEtichette.SelectedItem as Etichette;
            if (ZEtichetta == null) return;

            // The prompt shows the item's trimmed description and its current quantity, with the 5
            // and 0 arguments passed to InputDecimali as they are.
            decimal? zNuovo = VarieMagazzino.InputDecimali(ZEtichetta.Descrizione.Trim() + " - Numero etichette", ZEtichetta.Quantita, 5 ,0);
            // The result goes through FunzioniNumeriche.ToDecimal and is then cast to int, which
            // drops any fractional part.
            ZEtichetta.Quantita = (int)FunzioniNumeriche.ToDecimal(zNuovo);

            // Refreshing the default view redraws the list with the new quantity.
            ICollectionView zC = CollectionViewSource.GetDefaultView(model.ListaEtichette);
            zC.Refresh();
        }

        private void btnAzzera_Click(object sender, RoutedEventArgs e)
        {
            // No is the default answer, so pressing Enter leaves the quantities unchanged.
            if (MessageBox.Show("Confermi l'azzeramento delle quantità?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Every item is set to 0, including those that already had no labels.
            foreach (Etichette ZEtichette in model.ListaEtichette)
            {
                ZEtichette.Quantita = 0;
            }

            ICollectionView zC = CollectionViewSource.GetDefaultView(model.ListaEtichette);
            zC.Refresh();
        }
    }
}
