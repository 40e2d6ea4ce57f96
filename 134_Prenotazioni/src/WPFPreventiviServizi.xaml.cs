using Libreria;
using Prenotazioni.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;




namespace Prenotazioni
{
	/// <summary>
	/// Logica di interazione per WPFPreventiviServizi.xaml
	/// </summary>
	public partial class WPFPreventiviServizi : Window
	{
		PrenotazioniVVM model;

		/// <summary>
		/// Binds to the shared view-model, so edits change model.PrezziPreventiviCorrente directly.
		/// </summary>
		public WPFPreventiviServizi(PrenotazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = this.model;
		}

		private void btnOK_Click(object sender, RoutedEventArgs e)
		{
			// Controlla la correttezza delle date
			if (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.DataFine) == false && model.PrezziPreventiviCorrente.DataFine < model.PrezziPreventiviCorrente.DataInizio)
			{
				// OK does nothing while the end date precedes the start date.
				return;
			}

			// Se è compilato il servizio, la data di inizio e la quantità o il valore allora chiudo la maschera
			if ((FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.IdServizio) == false && FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.DataInizio) == false) && (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.Quantita) == false || FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.Valore) == false))
			{
				this.DialogResult = true;
				this.Close();
			}

		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			// Cancella il prezzo del preventivo, chiude la maschera e segnala di cancellarlo globalmente dall'oggetto on sulla VV
			this.DialogResult = false;
			this.Close();
			// Deletion runs after Close. Annulla also yields DialogResult false, so the result
			// alone does not show which happened.
			model.CancellaPrezzoPreventivo();
		}

		private void TextBox_LostFocus(object sender, RoutedEventArgs e)
		{
			int intGiorniPerNotti = 1;

			// Ricalcolo del totale se nel frattempo è stata cambiata la data fine
			if (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.DataFine) == false)
			{
				// Inclusive count: the 1st to the 4th gives 3 + 1 = 4 days. An end before the
				// start gives zero or fewer.
				intGiorniPerNotti = model.PrezziPreventiviCorrente.DataFine.Subtract(model.PrezziPreventiviCorrente.DataInizio).Days + 1;
			}
			// All four text boxes share this handler, so any edit refreshes the total, e.g. 1 × 4
			// × 25 = 100.
			model.PrezziPreventiviCorrente.Totale = (model.PrezziPreventiviCorrente.Quantita * intGiorniPerNotti) * model.PrezziPreventiviCorrente.Valore.ToDecimal();

		}

		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			txtDataInizio.Focus();
		}

		private void cmbServizio_LostFocus(object sender, RoutedEventArgs e)
		{
			// Ricalcola il codice del servizio
			if (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.IdServizio) == false)
			{
				// First throws if IdServizio has no match in ListaServizi.
				model.PrezziPreventiviCorrente.CodiceServizio = model.ListaServizi.First(x => x.Id == model.PrezziPreventiviCorrente.IdServizio).Codice;
			}
			else
			{
				model.PrezziPreventiviCorrente.CodiceServizio = null;
			}
		}
	}
}
