using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.ComponentModel;
using GestioneAnagrafica;
using Libreria;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using Main;
using Venditabanco.DataAccess;


namespace Venditabanco.VVModel
{
    public partial class  VenditabancoVVM : ZENRELORModel
    {
		#region Metodi

		/// <summary>
		/// Imposta i valori di ricerca in base alla data di Lavoro selezionata
		/// </summary>
		internal void CambioDataLavoro()
		{
			// If the date box is already enabled the password was already given, so asking again
			// is skipped.
			if (UCVB.txtDataLavoro.IsEnabled)
				return;

			var wpfInputPassword = new WPFInputPassword("", "DATACASSA");
			wpfInputPassword.ShowDialog();
			if (wpfInputPassword.DialogResult == null || wpfInputPassword.DialogResult == false)
				return;

			// The search range is narrowed to the single working date before the user is allowed
			// to change it.
			DallaData = DataLavoro;
			AllaData = DataLavoro;
			UCVB.txtDataLavoro.IsEnabled = true;
			UCVB.txtDataLavoro.Focus();
		}

		/// <summary>
		/// Cambio di postazione
		/// </summary>
		internal void CambioPostazione()
		{
			
			// A receipt with no document number was never closed, so bridator movement is removed
			// before switching station; otherwise an empty or partial receipt would stay behind.
			if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
				provider.CancellaMovimento(ScontrinoCorrente);

			var wpfusername = new WPFVenditabancoUsername(this);
			wpfusername.ShowDialog();
			// Only an explicit false cancels; a null dialog result still goes on to open a new
			// receipt for the station.
			if (wpfusername.DialogResult.HasValue && wpfusername.DialogResult.Value == false)
				return;

			UCVB.txtPostazione.Text = Username;
			NuovoScontrino(true);
		}

		/// <summary>
		/// Calcola il totale degli scontrini successivi all'ultimo scontrino
		/// </summary>
		internal void AttivaTotali()
		{
			// Toggles the running totals: switching off clears both values, switching on starts
			// from the previous receipt's total with a count of 1.
			if (swAttivaTotali)
			{
				swAttivaTotali = false;
				UCVB.btnAttivaTotali.Content = "Attiva";
				TotaliScontrini = null;
				NumeroScontrini = null;
			}
			else
			{
				swAttivaTotali = true;
				UCVB.btnAttivaTotali.Content = "Disattiva";
				TotaliScontrini = ScontrinoPrecedente;
				NumeroScontrini = 1;
			}
			// Null totals are shown through ToDecimal, so when the totals are off the boxes show
			// the formatted zero values.
			UCVB.txtTotaliscontrino.Text = FunzioniNumeriche.ToDecimal(TotaliScontrini).ToString("#####0.00");
			UCVB.txtNumeroscontrino.Text = FunzioniNumeriche.ToDecimal(NumeroScontrini).ToString("#####0");
		}

		/// <summary>
		/// Visualizza il totale dello scontrino corrente sul registratore di cassa
		/// </summary>
		internal void VisualizzaTotaleRT()
		{	
			// Only receipts ("CO") and invoices printed as receipts ("FT" with print type "RC")
			// are shown on the register display.
			if (DocumentoMagazzinoCorrente.TipoDocumento == "CO"
				|| (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
			{
				var stampa = new RegistratoreCassa();
				stampa.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
				stampa.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
				stampa.TipoMovimento = "CMD";
				stampa.DataDocumento = ScontrinoCorrente.DataDocumento;
				stampa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
				// The register type is filled in here and chooses the command format below.
				stampa = TipoRegistratore(stampa);

				var rigo = new RegistratoreCassaDettaglio();
				rigo.TipoRigo = "";

				string dato = String.Empty;
				switch (stampa.TipoRegistratore)
				{
					case TipoRegistratoreCassa.BRT:
						// Both halves are padded to 20 characters so the text fills a 40-character
						// display line.
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#128; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "7007" + dato;
						break;
					case TipoRegistratoreCassa.CUSTOM_WS:
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#128; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "<displayText data=\"" + dato + "\"/>";
						break;
					case TipoRegistratoreCassa.EPSON:
						// This register type takes the euro sign as entity 8364 instead of 128.
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#8364; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "<displayText operator=\"1\" data=\"" + dato + "\"/>";
						break;
				}
				stampa.ListaArticoli.Add(rigo);
				// Nothing is sent when the register is excluded, when the receipt uses section 99,
				// or when the register type matched no case and the line stayed empty.
				if (swEscludiEcr == false && ScontrinoCorrente.Sezionale != 99 && string.IsNullOrEmpty(rigo.DescrizioneRigo) == false)
					CollegaRT(stampa);
			}
		}

		/// <summary>
		/// Imposta i dati iniziali del rigo
		/// </summary>
		public void NuovoRigoScontrino()
		{
			// A new line always starts with quantity 1.
			var iQuantitaArticolo = 1;

			var id = 0;
			ImpostaCodiceArticolo(string.Empty);
			QuantitaArticolo = iQuantitaArticolo;
			DescrizioneArticolo = string.Empty;
			PrezzoArticolo = (Decimal?)null;
			swPrezzo = false;
			ScontoArticolo = (Decimal?)null;
			ScontoImportoArticolo = (Decimal?)null;
			TotaleArticolo = (Decimal?)null;

			// Determina il successivo rigo
			if (ScontrinoCorrente.ListaMovimentiArticoli == null)
				ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
			// The next line number is the highest existing one plus one, so gaps left by deleted
			// lines are not reused; an empty list gives line 1.
			var ultimoRigo = ScontrinoCorrente.ListaMovimentiArticoli.OrderByDescending(dati => dati.Rigo).FirstOrDefault();

			if (ultimoRigo != null)
				id = ultimoRigo.Rigo;

			var i = ScontrinoCorrente.ListaMovimentiArticoli.Sum(x => x.QuantitaImputata);
			// The item count is the sum of quantities, not the number of lines, truncated to int;
			// this throws if the sum is null.
			NumeroArticoli = (int)i.Value;
			if (UCVB != null)
				UCVB.txtNumeroArticoli.Text = NumeroArticoli.ToString("##0");
			
			id++;
			RigoScontrino = new Movimentimagazzinoarticoli();
			RigoScontrino.IdMovimentoMagazzino = ScontrinoCorrente.Id;
			RigoScontrino.IdDocumentoMagazzino = ScontrinoCorrente.IdDocumentiMagazzino;
			RigoScontrino.Rigo = id;
			RigoScontrino.IdDeposito = ScontrinoCorrente.IdDeposito;
			RigoScontrino.Quantita = iQuantitaArticolo;
			RigoScontrino.QuantitaImputata = iQuantitaArticolo;
			ScontrinoCorrente.ListaMovimentiArticoli.Add(RigoScontrino);
			// The list is rebuilt sorted by line number, so the new line appears in order and list
			// indexes match the sorted sequence.
			ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.OrderBy(o => o.Rigo));

			// The document type may propose a default line type for new lines.
			if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.PropostaTipoRigo) == false)
				RigoScontrino.TipoRigo = DocumentoMagazzinoCorrente.PropostaTipoRigo;

			if (DocumentoMagazzinoCorrente.swInputCodiceBarre == true)
				swBarcode = true;
			IdArticoloPrecedente = (int?)null;
			if (UCVB != null)
			{
				EvidenziaRigoModifica();
				FocusArticolo();
			}
		}

		internal void ModificaRigo(Movimentimagazzinoarticoli documentoselezionato)
		{
			if (documentoselezionato != null)
			{
				// Lines with no item, such as the blank line being entered, cannot be edited.
				if (documentoselezionato.IdArticolo.IsNullOrZero())
					return;

				// Toglie i righi senza articolo
				ScontrinoCorrente.ListaMovimentiArticoli =
					new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo.IsNullOrZero() == false));

				IdArticoloPrecedente = null;
				RigoScontrino = documentoselezionato;
				// The item on the line before editing is kept so later steps can tell whether the
				// item was changed.
				IdArticoloPrecedente = RigoScontrino.IdArticolo;
				swBarcode = false;

				// Imposta i campi
				ItemArticolo = ArchiviProvider.GetArticolo((int)RigoScontrino.IdArticolo);
				ImpostaCodiceArticolo(ItemArticolo.Codice);
				QuantitaArticolo = RigoScontrino.QuantitaImputata;
				DescrizioneArticolo = ItemArticolo.Descrizione;
				PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
				// The price comes from the saved line, so it is marked as already set.
				swPrezzo = true;
				ScontoArticolo = RigoScontrino.Sconto01;
				ScontoImportoArticolo = RigoScontrino.ScontoImporto;
				TotaleArticolo = RigoScontrino.Totale;
				EvidenziaRigoModifica();
				FocusArticolo();
			}
		}

		/// <summary>
		/// Both code boxes are cleared and hidden first; only the one matching the current barcode
		/// mode is shown with the value.
		/// </summary>
		internal void ImpostaCodiceArticolo(string valore)
		{
			if (UCVB != null)
			{
				UCVB.txtCodiceArticolo.Text = "";
				UCVB.txtCodiceArticolo.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticolo.IsEnabled = false;
				UCVB.txtCodiceArticoloBarCode.Text = "";
				UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticoloBarCode.IsEnabled = false;
				CodiceArticolo = valore;
				if (swBarcode)
				{
					UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticoloBarCode.IsEnabled = true;
					UCVB.txtCodiceArticoloBarCode.Text = CodiceArticolo;
				}
				else
				{
					UCVB.txtCodiceArticolo.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticolo.IsEnabled = true;
					UCVB.txtCodiceArticolo.Text = CodiceArticolo;
				}
			}
		}

		/// <summary>
		/// Mette in evidenza il rigo in modifica selezionato
		/// </summary>
		private void EvidenziaRigoModifica()
        {
            var selezionaarticolo =
                ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.Rigo == RigoScontrino.Rigo).FirstOrDefault();

            // The selection is set only on the list of the active tab, 0 or 1; other tab numbers
            // select nothing.
            if (NumeroTabControl == 0)
                UCVB.lstArticoli.SelectItem(ScontrinoCorrente.ListaMovimentiArticoli.IndexOf(selezionaarticolo));

            if (NumeroTabControl == 1)
                UCVB.lstArticoli1.SelectItem(ScontrinoCorrente.ListaMovimentiArticoli.IndexOf(selezionaarticolo));
        }

		public void CancellaArticolo()
		{
			int riga = RigoScontrino.Rigo;

			if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;

			// If the delete in the database fails, the list and totals are left unchanged.
			if (MovimentiMagazzino.CancellaRigo(RigoScontrino.Id) == false)
				return;

			// Ricarica la lista degli articoli togliendo il rigo cancellato
			ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.Rigo != RigoScontrino.Rigo));
			// Totals are recalculated after the line leaves the list so the removed amount is no
			// longer counted.
			MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true, DGMagazzino);

			// The register display is updated on a background worker so the screen does not wait
			// for the device.
			var work = new BackgroundWorker();
			work.DoWork += VisualizzaRT;
			work.RunWorkerCompleted += FineVisualizzaRT;
			work.RunWorkerAsync();

			// A fresh entry line follows so entry can continue right after the delete.
			NuovoRigoScontrino();
		}

		internal void btnBarcodeArticolo(bool swleggiiarticoli)
		{
			if (UCVB != null)
			{
				// Both input rows are collapsed first; only the row for the current mode is raised
				// to a height of 23.
				UCVB.grdArticoloCodice.Height = 0;
				UCVB.grdArticoloBarCode.Height = 0;
				swgrpBarCode = false;
				swgrpCodice = false;
				if (swBarcode)
				{
					UCVB.btnBarcode.BorderBrush = Brushes.Red;
					UCVB.imgBarcode.Source = new BitmapImage(new Uri(@"immagini\RicercaBarcode.bmp", UriKind.Relative));
					swgrpBarCode = true;
					UCVB.grdArticoloBarCode.Height = 23;
				}
				else
				{
					UCVB.btnBarcode.BorderBrush = ColoreBarcode;
					UCVB.imgBarcode.Source = new BitmapImage(new Uri(@"immagini\barcode.bmp", UriKind.Relative));
					swgrpCodice = true;
					UCVB.grdArticoloCodice.Height = 23;
				}
				FocusArticolo();
			}
		}

		internal void BarcodeArticolo(bool ctrbarcode)
		{
			var conta = ArticoliProvider.ContaBarCode();
			// Barcode mode is used only when asked for, when the line has no item yet and when at
			// least one barcode exists.
			if ((RigoScontrino.IdArticolo != null || conta == 0) || ctrbarcode == false)
				swBarcode = false;
			else
				swBarcode = true;
			FocusArticolo();
		}

		public void FocusArticolo()
		{
			if (UCVB != null)
			{
				UCVB.txtCodiceArticolo.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticolo.IsEnabled = false;
				UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticoloBarCode.IsEnabled = false;
				if (swBarcode)
				{
					UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticoloBarCode.IsEnabled = true;
					UCVB.txtCodiceArticoloBarCode.Focus();
				}
				else
				{
					UCVB.txtCodiceArticolo.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticolo.IsEnabled = true;
					UCVB.txtCodiceArticolo.Focus();
				}
			}
		}

		#endregion
	}
}
