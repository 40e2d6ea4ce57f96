/*
 * Shows merchandise groups as a tree and returns the Id of the node the user double-clicks.
 * ListaGruppi must be set before the window loads, because Window_Loaded builds the tree from it.
 * Top-level groups are those with no IdParent, and their children are attached recursively by
 * treenodi, with each level sorted by Descrizione.
 */
using Controlli;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LibreriaMagazzino
{
	/// <summary>
	/// Logica di interazione per WPFFiltriArticoliGruppiMerceologici.xaml
	/// </summary>
	public partial class WPFFiltriArticoliGruppiMerceologici : Window
	{
		/// <summary>
		/// Stays null unless a node is double-clicked, so closing with Esci returns null.
		/// </summary>
		public int? IdGruppo { get; set; }
		public ObservableCollection<GruppiMerceologici> ListaGruppi { get; set; }
		
		public WPFFiltriArticoliGruppiMerceologici()
		{
			InitializeComponent();
			this.DataContext = this;
		}
		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			CaricaTreeView(treeViewGruppo);
		}
		public int? ShowDialog()
		{

			base.ShowDialog();

			return IdGruppo;

		}
		#region Gestione funzioni
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Close();
		}

		private void treeViewGruppo_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{

			TreeViewItem tvi = (TreeViewItem)treeViewGruppo.SelectedItem;

			if (tvi == null)
				return;

			// Node names are "Tree" plus the group Id, so skipping the four letters recovers the
			// Id: "Tree15" gives 15.
			IdGruppo = Int32.Parse(tvi.Name.Substring(4));

			Close();
		}
		#endregion

		#region PopolaTreeViewGruppoMerceologico

		public void CaricaTreeView(Controlli.TreeView TreeGruppiMerceologici)
		{

			TreeGruppiMerceologici.Items.Clear();

			var lista = ListaGruppi.Where(x => !x.IdParent.HasValue).OrderBy(o => o.Descrizione);

			foreach (GruppiMerceologici gruppiparent in lista)
			{

				// A root with Id 0 is skipped, and with it any group whose IdParent is 0.
				if (gruppiparent.Id != 0)
				{
					TreeViewItem rootItem = new TreeViewItem();
					rootItem.Name = "Tree" + gruppiparent.Id;
					rootItem.Header = gruppiparent.Descrizione;
					rootItem.IsExpanded = true;
					//richiamo la funzione sottoalberi per poterli creare ed analizzare
					treenodi(rootItem, gruppiparent.Id);
					TreeGruppiMerceologici.Items.Add(rootItem);

				}
			}
		}
		/// <summary>
		/// Adds every group whose IdParent equals idparent under li, then recurses into each one,
		/// so the whole subtree is built already expanded.
		/// </summary>
		private void treenodi(TreeViewItem li, int idparent)
		{
			var lista = ListaGruppi.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);

			foreach (GruppiMerceologici c in lista)
			{
				TreeViewItem rootItem = new TreeViewItem();
				rootItem.Name = "Tree" + c.Id;
				rootItem.Header = c.Descrizione;
				rootItem.IsExpanded = true;
				treenodi(rootItem, c.Id);
				li.Items.Add(rootItem);
			}

		}
		#endregion

	}
}
