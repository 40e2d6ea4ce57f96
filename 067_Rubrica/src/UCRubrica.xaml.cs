/*
 * Shows the address-book list bound to a shared RubricaVVM and hands each button, selection and
 * context-menu action to that model. The constructor makes the model the DataContext and gives
 * listView1 a one-item context menu that calls AggiornaRubrica. Handlers that move the view (VaiA,
 * Filtra) first let the model change its data, then scroll listView1.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Rubrica.VVModel;
using Libreria;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using System.Collections.ObjectModel;
using Controlli;

namespace Rubrica
{
	/// <summary>
	/// Interaction logic for UCRubrica.xaml
	/// </summary>
	public partial class UCRubrica : UserControl
	{
		RubricaVVM model = null;
		System.Windows.Controls.ContextMenu contextmenu = new System.Windows.Controls.ContextMenu();

		public UCRubrica(RubricaVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
			this.contextmenu = new System.Windows.Controls.ContextMenu();
			{
				System.Windows.Controls.MenuItem miaggiornarubrica = new System.Windows.Controls.MenuItem();
				miaggiornarubrica.Header = "Aggiorna rubrica telefonica";
				miaggiornarubrica.Click += aggiornarubrica_Click;
				this.contextmenu.Items.Add(miaggiornarubrica);
			}
			this.listView1.ContextMenu = this.contextmenu;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Libreria.InfoGlobali.ChiudiPagina("Rubrica");
		}

		private void btnStampa_Click(object sender, RoutedEventArgs e)
		{
			Main.ElsatixRepo r = new Main.ElsatixRepo(model.ListaRubrica, "Rubrica.rdlc");
			r.ShowDialog();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.Aggiungi();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// With no selection, SelectedItem is null and the cast passes null on to Modifica.
			Anagrafica a = (Anagrafica)this.listView1.SelectedItem;
			model.Modifica(a);
		}

		private void btnVaiA_Click(object sender, RoutedEventArgs e)
		{
			// Empty search text returns at once, without asking the model for a record.
			if (string.IsNullOrEmpty(model.StringaVaiA)) return;
			// The cast assumes the list is bound to an ObservableCollection<Anagrafica>; any other
			// source makes it throw.
			ObservableCollection<Anagrafica> lista = (ObservableCollection<Anagrafica>)this.listView1.ItemsSource;
			Anagrafica a = model.GetAnagrafica();
			if (a == null) return;
			// The record's index in the bound collection is used to pick the matching entry of
			// Items to scroll to.
			int posizione = lista.IndexOf(a);
			this.listView1.ScrollIntoView(this.listView1.Items[posizione]);
			// Selection is set through the model's property after scrolling, so the found record
			// shows as selected.
			model.AnagraficaSelezionata = a;
		}

		private void btnFiltra_Click(object sender, RoutedEventArgs e)
		{
			model.FiltraAnagrafiche();
			// The Count check avoids indexing Items[0] when the filter leaves the list empty.
			if (this.listView1.Items.Count != 0) this.listView1.ScrollIntoView(this.listView1.Items[0]);
			return;
		}

		private void cmbTiporicerca_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			model.OrdinaRubrica();
		}

		private void btnCambiatipo_Click(object sender, RoutedEventArgs e)
		{
			model.CaricaAnagrafiche();
		}

		private void listView1_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
		{
		}
		/// <summary>
		/// Public handler wired in the constructor to the context-menu item, not to any button.
		/// </summary>
		public void aggiornarubrica_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaRubrica();
		}
	}
}
