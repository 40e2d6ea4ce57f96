/*
 * Edits one Anagrafica. The constructor turns off search in the embedded UCAnagrafica, binds it to
 * model.ItemCorrente and fills its combo boxes from model lists and RicercaComuneProvider.
 * Whenever UCAnagrafica gets a new DataContext, that object is written back to model.ItemCorrente,
 * so the model follows the record the editor shows. On Loaded the control gives its StackBottoni
 * panel to CreaPannello.
 */
using System.Windows;
using System.Windows.Controls;

using GestioneAnagrafica.Model;
using Rubrica.VVModel;
using Libreria;
using Controlli;
using System.Windows.Controls.Primitives;
using GestioneAnagrafica.DataAccess;
namespace Rubrica
{
	/// <summary>
	/// Interaction logic for UCRubricaGestione.xaml
	/// </summary>
	public partial class UCRubricaGestione : UserControl
	{
		RubricaVVM model = null;

		public UCRubricaGestione()
		{
		}

		public UCRubricaGestione(RubricaVVM model)
		{
			InitializeComponent();
			// Search is turned off before the DataContext and item sources are set.
			UCAnagrafica.DisattivaRicerca();
			this.model = model;
			this.DataContext = this.model;
			UCAnagrafica.DataContext = model.ItemCorrente;
			UCAnagrafica.CmbSesso.ItemsSource = model.ListaSesso;
			UCAnagrafica.CmbTipoindirizzo.ItemsSource = model.ListaTipiIndirizzi;
			UCAnagrafica.CmbTiposoggetto .ItemsSource = model.ListaTipoSoggetto;

			UCAnagrafica.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
			UCAnagrafica.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
			UCAnagrafica.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuni;

			UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();


			// The handler is attached only after the DataContext is set above, so that first
			// assignment does not write back to the model.
			UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
		}

		void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			// A null DataContext passes through the cast as null; an object of any other type
			// makes it throw.
			model.ItemCorrente = (Anagrafica )UCAnagrafica.DataContext;
		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.Pannello = this.StackBottoni;
			model.CreaPannello("Anagrafica");
			UCAnagrafica.Focus();
		}
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void button1_Click(object sender, RoutedEventArgs e)
		{
			// The check uses the selected record (AnagraficaSelezionata), not ItemCorrente.
			// RicercaAziende runs only when IsNullOrZero returns false for its Id.
			if(!model.AnagraficaSelezionata.Id.IsNullOrZero())
				model.RicercaAziende();
		}

		private void btnAccorpa_Click(object sender, RoutedEventArgs e)
		{
			// A current item with Id 0 is not merged, and Accorpa is skipped.
			if (model.ItemCorrente.Id == 0) return;
			model.Accorpa();
		}
	}
}
