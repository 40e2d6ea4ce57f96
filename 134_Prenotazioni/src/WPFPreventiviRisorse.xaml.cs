using Libreria;
using Prenotazioni.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;


namespace Prenotazioni
{
	/// <summary>
	/// Logica di interazione per WPFPreventiviRisorse.xaml
	/// </summary>
	public partial class WPFPreventiviRisorse : Window
	{
		PrenotazioniVVM model;

		/// <summary>
		/// Binds to the shared view-model, so edits write straight into
		/// model.PrezziPreventiviCorrente.
		/// </summary>
		public WPFPreventiviRisorse(PrenotazioniVVM model)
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
				// An end date before the start keeps the window open without any message.
				return;
			}

			// Se è compilato il servizio, la data di inizio e la quantità o il valore allora chiudo la maschera
			if ((FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.IdServizio) == false && FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.DataInizio) == false) && (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.Quantita) == false || FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.Valore) == false))
			{
				// The resource is not required; only service, start date and quantity or value
				// are.
				this.DialogResult = true;
				this.Close();
			}

		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			// Cancella il prezzo del preventivo, chiude la maschera e segnala di cancellarlo globalmente dall'oggetto on sulla VV
			this.DialogResult = false;
			this.Close();
			// Runs after closing. Annulla also gives DialogResult false, so the caller cannot tell
			// the two apart from the result.
			model.CancellaPrezzoPreventivo();
		}

		private void TextBox_LostFocus(object sender, RoutedEventArgs e)
		{
			int intGiorniPerNotti = 1;

			// Ricalcolo del totale se nel frattempo è stata cambiata la data fine
			if (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.DataFine) == false)
			{
				// Days are inclusive: the 10th to the 12th gives 2 + 1 = 3. With no end date, one
				// day is used.
				intGiorniPerNotti = model.PrezziPreventiviCorrente.DataFine.Subtract(model.PrezziPreventiviCorrente.DataInizio).Days + 1;
			}
			// Example: quantity 2, 3 days and value 50 give a total of 300.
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
				model.PrezziPreventiviCorrente.CodiceServizio = model.ListaServizi.First(x => x.Id == model.PrezziPreventiviCorrente.IdServizio).Codice;
			}
			else
			{
				model.PrezziPreventiviCorrente.CodiceServizio = null;
			}
		}

		private void cmbRisorsa_LostFocus(object sender, RoutedEventArgs e)
		{
			// Ricalcola il codice della risorsa
			if (FunzioniNumeriche.IsNullOrZero(model.PrezziPreventiviCorrente.IdRisorsa) == false)
			{
				// First throws if IdRisorsa has no match in ListaRisorse.
				model.PrezziPreventiviCorrente.CodiceRisorsa = model.ListaRisorse.First(x => x.Id == model.PrezziPreventiviCorrente.IdRisorsa).Codice;
			}
			else
			{
				model.PrezziPreventiviCorrente.CodiceRisorsa = null;
			}
		}
	}
}
