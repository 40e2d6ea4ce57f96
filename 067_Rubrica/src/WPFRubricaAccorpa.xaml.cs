/*
 * Dialog over the shared RubricaVVM that lists the merge candidates. OK closes it and leaves each
 * Selezionato flag as the user set it. Annulla clears every selected flag in
 * ListaAnagraficaAccorpabili before closing, so no candidate stays marked.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using Rubrica.Model;
using Rubrica.VVModel;
using Libreria;
using Controlli;
namespace Rubrica
{
	/// <summary>
	/// Logica di interazione per WPFRubricaAccorpa.xaml
	/// </summary>
	public partial class WPFRubricaAccorpa : Window
	{
		RubricaVVM model;
		public WPFRubricaAccorpa(RubricaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void OK_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}

		private void Annulla_Click(object sender, RoutedEventArgs e)
		{
			foreach (var item in this.model.ListaAnagraficaAccorpabili.Where(x => x.Selezionato))
				item.Selezionato = false;
			Close();
		}
	}
}
