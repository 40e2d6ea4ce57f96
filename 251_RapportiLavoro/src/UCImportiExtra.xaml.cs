using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using MessageBox = System.Windows.MessageBox;
using View = System.Windows.Controls.GridView;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;

namespace RapportiLavoro
{
	/// <summary>
	/// Logica di interazione per UCImportiExtra.xaml
	/// </summary>
	public partial class UCImportiExtra : UserControl
	{
		public RapportiLavoroVVM model { get; set; }

		/// <summary>
		/// Takes the view model shared with the other contract screens and binds it as DataContext,
		/// so the XAML bindings read from it.
		/// </summary>
		public UCImportiExtra(RapportiLavoroVVM model)
		{
			InitializeComponent();

			this.model = model;
			DataContext = model;
		}

		public UCImportiExtra()
		{
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
			// The default button is No, so pressing Enter on the prompt keeps the contract. Any
			// answer other than No goes on to the deletion.
			if (MessageBox.Show("Confermi la cancellazione del rapporto di lavoro?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;

			if (sender is System.Windows.Controls.Button info)
			{
				// The button's Tag carries the contract id. Without an int Tag, nothing is
				// deleted.
				int? id = info.Tag as int?;

				if (id.HasValue)
				{
					model.CancellaRapportoLavoro(id.Value);
					// Reloads the extras so the deleted contract's row leaves the list.
					model.CaricaImportiExtra();
				}
			}
		}

		private void Button_Click_1(object sender, RoutedEventArgs e)
		{
			_ = model.DataImportiExtra;
			model.StampeExtra();
		}

		private void TextBox_GotFocus(object sender, RoutedEventArgs e)
		{
			// Each amount field's Tag holds bridator contract id. Focusing a field selects that row, so
			// keyboard moves start from it.
			if (sender is Controlli.TextBox info)
			{
				int? idrapporto = info.Tag as int?;

				if (idrapporto.HasValue)
				{
					lstrapporti.SelectedItem = model.DatiExtra.First(x => x.IdRapportoLavoro == idrapporto);
				}

				// Rows with no amount count as zero. For example, 10, null and 5 give a total of
				// 15.
				model.TotaleCostoExtra = model.DatiExtra.Sum(x => x.ImportoExtra.GetValueOrDefault());
			}
		}

		public static FrameworkElement FindNameFromCellTemplate(ListView listView, int cellColumn, int cellRow, string name)
		{
			// Find GridView
			if (listView.View is not View view) return null;
			if (cellColumn >= view.Columns.Count || cellColumn < 0) throw new ArgumentOutOfRangeException("column");

			// Find ListViewItem
			if (listView.ItemContainerGenerator.ContainerFromItem(listView.Items[cellRow]) is ListViewItem lvi)
			{
				// Applies the template to a container that isn't loaded yet, so bridator visual
				// children exist for the search below.
				if (!lvi.IsLoaded) lvi.ApplyTemplate();

				// Find and Cast GridViewRowPresenter
				GridViewRowPresenter thePresenter = FindVisualChild<GridViewRowPresenter>(lvi);

				// Get ContentPresenter for th cellColumn
				if (thePresenter != null)
				{
					// Each presenter child is one cell, in column order.
					if (VisualTreeHelper.GetChild(thePresenter, cellColumn) is ContentPresenter cp)
					{
						DataTemplate template = view.Columns[cellColumn].CellTemplate;
						// Get column's FrameWorkTemplate and Find the FrameworkElement with the name
						if (template != null && cp != null)
							return template.FindName(name, cp) as FrameworkElement;
					}
				}
			}
			return null;
		}

		/// <summary>
		/// Depth-first search that returns the first descendant of the requested type, or null.
		/// </summary>
		private static childItem FindVisualChild<childItem>(DependencyObject obj) where childItem : DependencyObject
		{
			for (int i = 0; i < VisualTreeHelper.GetChildrenCount(obj); i++)
			{
				DependencyObject child = VisualTreeHelper.GetChild(obj, i);
				if (child != null && child is childItem)
					return (childItem)child;
				else
				{
					childItem childOfChild = FindVisualChild<childItem>(child);
					if (childOfChild != null)
						return childOfChild;
				}
			}
			return null;
		}

		private void txtImporto_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.Key == Key.Tab || (e.Key == Key.Enter))
			{
				// Only Shift on bridator own moves backwards. Tab, Enter and other modifier
				// combinations move forwards.
				bool avanti = e.KeyboardDevice.Modifiers != ModifierKeys.Shift;

				if (sender is Controlli.TextBox info)
				{
					int? idrapporto = info.Tag as int?;

					if (idrapporto.HasValue)
					{
						int vai;
						if (avanti)
						{
							vai = lstrapporti.SelectedIndex + 1;
							// Wraps around. With 4 rows, moving forward from index 3 goes to 0,
							// and moving back from 0 goes to 3.
							if (vai == lstrapporti.Items.Count) vai = 0;
						}
						else
						{
							vai = lstrapporti.SelectedIndex - 1;
							if (vai < 0) vai = lstrapporti.Items.Count - 1;
						}

						// Column 2 holds the amount field, named txtImporto in the cell template.
						Controlli.TextBox ctrl = FindNameFromCellTemplate(lstrapporti, 2, vai, "txtImporto") as Controlli.TextBox;
						ctrl.Focus();
					}
				}
			}
		}
	}
}
