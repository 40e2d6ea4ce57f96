/*
 * Code-behind for a WPF user control that adds a feature (CaratteristicaFiltro) to, or removes it
 * from, the rooms selected in listView1 through the RisorseVVM view model. Before each change,
 * PrendiSelezione copies the current selection into a new ListaCamereSelezionate and checks that a
 * feature is chosen, and then the view model method is called.
 */
using Controlli;
using LibreriaHotel;
using Libreria.ModelStrutture;
using Risorse.Model;
using Risorse.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;

namespace Risorse
{
	/// <summary>
	/// Logica di interazione per UCRisorseCaratteristiche.xaml
	/// </summary>
	public partial class UCRisorseCaratteristiche : UserControl
	{
        /// <summary>
        /// View model shared with the bindings; the handlers dereference it, so they need the
        /// instance passed to the second constructor.
        /// </summary>
        RisorseVVM model = null;

        public UCRisorseCaratteristiche()
		{
			InitializeComponent();
		}

        public UCRisorseCaratteristiche(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnAggiungiCaratteristica_Click(object sender, RoutedEventArgs e)
        {
            // Refreshes the view model's selected list first, so AggiungiCaratteristica is called
            // with the current selection.
            if (!PrendiSelezione())
                return;
            model.AggiungiCaratteristica();
        }
        private void btnPulisciSelezione_Click(object sender, RoutedEventArgs e)
        {            this.listView1.SelectedItems.Clear();         
        }

        private void btnEliminaCaratteristica_Click(object sender, RoutedEventArgs e)
        {
            if (!PrendiSelezione())
                return;
            if(model.ListaCamereSelezionate.Count() == 0 || model.CaratteristicaFiltro == null)
                return;
            model.EliminaCaratteristica();
        }

        /// <summary>
        /// Replaces ListaCamereSelezionate with the listView1 selection and returns false if it is
        /// empty or no feature is chosen. Both checks always run, so one call can show both errors.
        /// </summary>
        bool PrendiSelezione()
        {
            bool swRitorno = true;
            model.ListaCamereSelezionate = new ObservableCollection<Risorse.Model.Risorse>();
            foreach (object o in this.listView1.SelectedItems)
                model.ListaCamereSelezionate.Add((Risorse.Model.Risorse)o);

            if (model.ListaCamereSelezionate.Count() == 0)
            {
                System.Windows.MessageBox.Show("Selezionare almeno una risorsa!", TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }
            if (model.CaratteristicaFiltro == null)
            {
                MessageBox.Show("Selezionare la caratteristica da variare!", TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                swRitorno = false;
            }
            return swRitorno;
        }


        /// <summary>
        /// Calls VediCaratteristiche without reading the selection or checking for a feature.
        /// </summary>
        private void btnDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.VediCaratteristiche();
        }
    }
}
