/*
 * Edit screen for one carrier, bound to the view model, with an embedded registry control bound to
 * the current carrier's Anagrafica. When that control's data context is replaced, the new object
 * is written back to ItemCorrente, so the saved carrier follows what the control shows. The
 * buttons leave the screen or start a merge into the current carrier.
 */
using System.Windows;
using System.Windows.Controls;
using static System.Net.Mime.MediaTypeNames;

namespace Vettori
{
	/// <summary>
	/// Logica di interazione per UCVettoriGestione.xaml
	/// </summary>
	public partial class UCVettoriGestione : UserControl
	{
		private VVModel.VettoriVVM model = null;

		public UCVettoriGestione(VVModel.VettoriVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;

			// The registry control gets bridator own data context, the current carrier's registry, not
			// the view model.
			UCAnagrafica.CmbComuneLegale.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
			// ItemCorrente must already be set, as Aggiungi and Modifica do before they show this
			// control, or this line throws.
			UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
			UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
			UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
		}

		private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			model.ItemCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;
		}

		public UCVettoriGestione()
		{
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			UCAnagrafica.TxtRagionprinevane.Focus();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnAccorpa_Click(object sender, RoutedEventArgs e)
		{
			model.Accorpa();
		}
	}
}
