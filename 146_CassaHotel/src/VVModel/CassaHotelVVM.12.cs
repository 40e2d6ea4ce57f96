/*
 * Part of the cash-desk view model that reverses a document, prints the current document and
 * reprints a period. StornoParziale keeps the selected receipt (RF) or invoice (FT) in
 * CassaStornoParziale. It then replaces CassaCorrente with a new document that the provider builds
 * from the original's Id, and edits that new document into the counter-document. Stampa checks and
 * prints whatever CassaCorrente holds. When CassaAnnullamento or CassaStornoParziale is set,
 * Stampa also records the matching negative document through the provider, so a reversal is
 * recorded only after StornoParziale has set up that state. RistampaDocumenti loads each filtered
 * document, builds its printable lines and sends them all to a single print call.
 */
using Controlli;
using Libreria;
using Libreria.DataTable;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows;
using WpfControlLibrary1.tabelle;
using Microsoft.EntityFrameworkCore;
using CassaHotel.Model;
using CassaHotel.DataAccess;
using FatturazioneElettronica.DataAccess;
using CassaHotel.EF;
using CassaHotel.Class;
using System;
using System.Data;
using GestioneAnagrafica.Model;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
		/// <summary>
		/// Starts a partial reversal of the document in CassaCorrente after a chain of guards and
		/// confirmations, then edits the provider-built replacement into the counter-document;
		/// printing and recording it are left to Stampa.
		/// </summary>
		internal void StornoParziale()
		{
			// Quantity given to the tourist-tax reversal line.
			int amf = 1;
			// Cleared on each run, so Stampa only sees taxes chosen during this reversal; it stays
			// null when the tourist-tax question is not asked or is refused.
			ListaTasseStorno = null;

			// Only receipts (RF) and invoices (FT) pass; any other type stops here with a message.
			switch (CassaCorrente.TipoDocumento)
			{
				case "RF":
				case "FT":
					break;
				default:
					MessageBox.Show("Impossibile stornare questo documento!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
					return;
			}

			// A document flagged as annulled, or one that already carries an annulled fiscal
			// number, cannot be reversed.
			if (CassaCorrente.swAnnullato == true || !string.IsNullOrEmpty(CassaCorrente.NumeroFiscaleAnnullato))
			{
				MessageBox.Show("Impossibile stornare questo scontrino!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
				return;
			}


			// Id 0 means the document has not been saved, so there is no Id to build the reversal
			// from.
			if (CassaCorrente.Id == 0)
			{
				MessageBox.Show("Impossibile stornare un documento appena stampato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
				return;
			}

			// Reset on each run and set only when the provider returns "AC"; Stampa then records
			// the reversal with the overload that takes the original document's Id.
			swStornoAcconto = false;

			// Only a receipt with a non-zero NumeroScontrino is checked with the provider for the
			// working date.
			if ((CassaCorrente.TipoDocumento == "RF" || CassaCorrente.TipoDocumento == "IC") && !FunzioniNumeriche.IsNullOrZero(CassaCorrente.NumeroScontrino)) {
				string caricaIncasso = provider.ControlloCancellazioneScontrino(CassaCorrente.Id, DatiGeneraliHotel.DataLavoro);
				if (caricaIncasso == "AC") {
					swStornoAcconto = true;
				}
			}

			// The default button is No, so pressing Enter cancels before anything is changed.
			if (MessageBox.Show("Confermi lo storno?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
				MessageBoxResult.No)
				return;

			// Keep the original document, because CassaCorrente becomes the new counter-document
			// on the next step and the original is needed later for bridator Id, number, date and
			// tourist tax.
			CassaStornoParziale = CassaCorrente;

			// Takes only the service lines (IdServizi set) while CassaCorrente still holds the
			// original document.
			ListaDettagliPrecedenti = new ObservableCollection<Cassadettaglio>(CassaCorrente.ListaDettaglio.Where(x => x.IdServizi is not null));
            
			// From here on, CassaCorrente is the document returned by the provider for the
			// original's Id, and every edit below acts on it, not on the original.
			CassaCorrente = provider.CreazioneRicevutaPositiva(DatiGeneraliHotel.DataLavoro, CassaStornoParziale.Id);
			
			CassaCorrente.TipoFatturazione = null;

			DatiRT.Id = 0;

			// A receipt is edited in place in this branch; an invoice goes to the else branch and
			// becomes a credit note (NC).
			if (CassaStornoParziale.TipoDocumento != "FT")
			{
				// When the provider returned "AC", all detail lines are dropped and only the
				// header line inserted below remains.
				if (!swStornoAcconto)
                {
					if (CassaCorrente.ListaDettaglio.Count != 0)
					{
						// No discards the provider's lines, leaving only the header and an
						// optional tourist-tax line; Yes keeps them as new rows.
						if (MessageBox.Show("Vuoi la duplicazione dei servizi stornati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
							MessageBoxResult.No)
						{
							CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();

							if (!FunzioniNumeriche.IsNullOrZero(CassaStornoParziale.TassaSoggiorno))
							{
								if (MessageBox.Show("Vuoi lo storno della tassa di soggiorno in eccesso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) ==
									MessageBoxResult.Yes)
								{
									ListaTasseStorno = provider.LeggiTasseStornabili(StrutturaFiltro.Id, CassaStornoParziale.Id);

									// The differences of the reversible taxes are summed and made
									// positive: differences of -5 and -3 give 8.
									decimal tassaStorno = Math.Abs(ListaTasseStorno.Sum(x => x.Differenza));

									// The line is added only if that amount does not exceed the
									// original tourist tax: with a tax of 10, a line of 8 is
									// added, while 12 adds nothing but leaves ListaTasseStorno set
									// for Stampa.
									if (tassaStorno <= CassaStornoParziale.TassaSoggiorno)
										CassaCorrente.ListaDettaglio.Add(new Cassadettaglio
										{
											Descrizione = "Storno tassa di soggiorno",
											Ordine = (short)(CassaCorrente.ListaDettaglio.Count() + 1),
											Quantita = amf,
											ValoreUnitario = tassaStorno,
											Valore = tassaStorno,
											CodiceIva = StrutturaFiltro.CodiceIvaTassaSoggiorno
										});
								}
							}
						}
						else
						{
							// Id 0 makes each kept line a new row, and Ordine moves up by one to
							// free position 1 for the header inserted below; a null Ordine stays
							// null.
							foreach (Cassadettaglio riga in CassaCorrente.ListaDettaglio)
							{
								riga.Id = 0;
								riga.Ordine = (short?)(riga.Ordine + 1);
							}
						}
					}
					else
					{
						// With no lines from the provider, the duplication question is skipped and
						// only the tourist-tax reversal is offered, as in the branch above.
						if (!FunzioniNumeriche.IsNullOrZero(CassaStornoParziale.TassaSoggiorno))
						{
							if (MessageBox.Show("Vuoi lo storno della tassa di soggiorno in eccesso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) ==
								MessageBoxResult.Yes)
							{
								ListaTasseStorno = provider.LeggiTasseStornabili(StrutturaFiltro.Id, CassaStornoParziale.Id);

								decimal tassaStorno = Math.Abs(ListaTasseStorno.Sum(x => x.Differenza));

								if (tassaStorno <= CassaStornoParziale.TassaSoggiorno)
									CassaCorrente.ListaDettaglio.Add(new Cassadettaglio
									{
										Descrizione = "Storno tassa di soggiorno",
										Ordine = (short)(CassaCorrente.ListaDettaglio.Count() + 1),
										Quantita = amf,
										ValoreUnitario = tassaStorno,
										Valore = tassaStorno,
										CodiceIva = StrutturaFiltro.CodiceIvaTassaSoggiorno
									});
							}
						}
					}
				}
				else
                {
					CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                }

				// Payments, deposits, charges, open items and VAT lines are emptied on the
				// counter-document, whichever branch ran above.
				CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
				CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
				CassaCorrente.ListaAddebiti = new ObservableCollection<Addebiti>();
				CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
				CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();

                // Compone il dettaglio di storno contenete il nr. di scontrino stornato
                CassaCorrente.ListaDettaglio.Insert(0, new Cassadettaglio
				{
					Descrizione = "Storno parziale scontr. " + CassaStornoParziale.NumeroFiscale + " del " +
								  CassaStornoParziale.DataDocumento.ToShortDateString(),
					Ordine = 1
				});

				// The document's own tourist tax is cleared; any tax reversal travels only as the
				// detail line added above.
				CassaCorrente.TassaSoggiorno = null;
			}
            else
            {
				// An invoice is reversed by a credit note, so both the document code and the
				// selected type switch to NC; ListaTipiDocumento must contain an NC entry, or
				// First throws.
				CassaCorrente.TipoDocumento = "NC";
				TipoDocumentoCorrente = ListaTipiDocumento.First(x => x.Codice == "NC");
				ListaSospesiNC = new ObservableCollection<SospesiNC>();

				// The e-invoice records get Id 0, and the document record's IdDatiFE link is reset
				// too, but only when the outer record has a non-zero Id.
				if (CassaCorrente.DatiFe != null && CassaCorrente.DatiFe.Id != 0)
				{
					CassaCorrente.DatiFe.Id = 0;

					if (CassaCorrente.DatiFeDoc != null && CassaCorrente.DatiFeDoc.Id != 0)
					{
						CassaCorrente.DatiFeDoc.Id = 0;
						CassaCorrente.DatiFeDoc.IdDatiFE = 0;
					}
				}

                // All lines are kept for the credit note; each Ordine moves up by one so the
                // header below can take position 1.
                foreach (Cassadettaglio riga in CassaCorrente.ListaDettaglio)
                {
                    riga.Ordine = (short?)(riga.Ordine + 1);
                }

                CassaCorrente.ListaDettaglio.Insert(0, new Cassadettaglio
				{
					Descrizione = "Storno parziale fattura nr." + CassaStornoParziale.NumeroDocumento.ToString() + " del " +
								  CassaStornoParziale.DataDocumento.ToShortDateString(),
					Ordine = 1
				});

				// Open items for the credit note are loaded only when the document has a customer;
				// otherwise the list stays empty.
				ListaSospesiNC = new ObservableCollection<SospesiNC>();

				if (CassaCorrente.IdCliente.HasValue)
					ListaSospesiNC = provider.CaricaSospesiNC(CassaCorrente);

				// Only the invoice path switches the page to the RF management view.
				InfoPage.CambiaPage<UCCassaHotelGestioneRF>(ListaUC, this);
			}

            // Both paths end with the type locked and details and editing enabled, followed by a
            // call to AggiornaTotale on the edited document.
            swTipoDocumentoModificabile = false;
			swAbilitaDettaglio = true;
			swAbilitaModifica = true;

            AggiornaTotale();
        }

		/// <summary>
		/// Uses the same print routine as Stampa with both flags true; none of Stampa's checks or
		/// post-print steps run.
		/// </summary>
		internal void Anteprima()
		{
			StampaDocumento(true, true);
		}


		/// <summary>
		/// Checks CassaCorrente and prints it; when it replaces an annulled document or completes a
		/// partial reversal, it also records the matching negative document through the provider.
		/// </summary>
		internal void Stampa()
		{
			int segno = -1;

			// Receipts and invoices need a non-zero section and a non-zero till number before
			// printing.
			if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "RF") && CassaCorrente.Sezionale == 0)
			{
				MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}

			if ((CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "RF") && CassaCorrente.NumeroCassa == 0)
			{
				MessageBox.Show("ATTENZIONE! numero cassa non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}
			// A non-paid amount is accepted only on an RF whose Addebito is not "A".
			if ((CassaCorrente.TipoDocumento != "RF" || CassaCorrente.Addebito == "A") && !FunzioniNumeriche.IsNullOrZero(CassaCorrente.CorrispettivoNonPagato))
			{
				MessageBox.Show("Impossibile inserire un corrispettivo non pagato in questo documento!");
				return;
			}

			// A receipt cannot be printed when the property prints bridator takings as invoices, unless
			// the section is 9.
			if (CassaCorrente.TipoDocumento == "RF" && CassaCorrente.Sezionale != 9 && StrutturaFiltro.TipoStampaCorrispettivi == "FT")
			{
				MessageBox.Show("Impossibile stampare uno scontrino!");
				return;
			}
			// When CassaAnnullamento is set, printing is refused if the new document matches it on
			// every compared field: header, lines, payments, VAT and open items.
			if (CassaAnnullamento != null)
			{
				bool trovata = false;

				if (CassaCorrente.TotaleDocumento != CassaAnnullamento.TotaleDocumento)
					trovata = true;
				if (CassaCorrente.TipoDocumento != CassaAnnullamento.TipoDocumento)
					trovata = true;

				if (CassaCorrente.Sezionale != CassaAnnullamento.Sezionale)
					trovata = true;
				if (CassaCorrente.IdAnagraficaIntestatario != CassaAnnullamento.IdAnagraficaIntestatario)
					trovata = true;
				if (CassaCorrente.TassaSoggiorno != CassaAnnullamento.TassaSoggiorno)
					trovata = true;
				if (CassaCorrente.CorrispettivoNonPagato != CassaAnnullamento.CorrispettivoNonPagato)
					trovata = true;

				if (CassaCorrente.ListaDettaglio.Count() != CassaAnnullamento.ListaDettaglio.Count())
					trovata = true;
				if (CassaCorrente.ListaIncassi.Count() != CassaAnnullamento.ListaIncassi.Count())
					trovata = true;
				if (CassaCorrente.ListaIva.Count() != CassaAnnullamento.ListaIva.Count())
					trovata = true;
				if (CassaCorrente.ListaSospesi.Count() != CassaAnnullamento.ListaSospesi.Count())
					trovata = true;

				// The per-row loops run only while trovata is false, which means all four list
				// counts already matched, so indexing CassaAnnullamento's lists by i stays in
				// range.
				if (!trovata)
				{
					for (int i = 0; i < CassaCorrente.ListaDettaglio.Count(); i++)
					{
						if (CassaCorrente.ListaDettaglio[i].IdServizi != CassaAnnullamento.ListaDettaglio[i].IdServizi)
							trovata = true;
						if (CassaCorrente.ListaDettaglio[i].Quantita != CassaAnnullamento.ListaDettaglio[i].Quantita)
							trovata = true;
						if (CassaCorrente.ListaDettaglio[i].Valore != CassaAnnullamento.ListaDettaglio[i].Valore)
							trovata = true;
						if (CassaCorrente.ListaDettaglio[i].CodiceIva != CassaAnnullamento.ListaDettaglio[i].CodiceIva)
							trovata = true;
						if (CassaCorrente.ListaDettaglio[i].swOmaggio != CassaAnnullamento.ListaDettaglio[i].swOmaggio)
							trovata = true;
					}
				}
				if (!trovata)
				{
					for (int i = 0; i < CassaCorrente.ListaIncassi.Count(); i++)
					{
						if (CassaCorrente.ListaIncassi[i].IdTipoIncasso != CassaAnnullamento.ListaIncassi[i].IdTipoIncasso)
							trovata = true;
						if (CassaCorrente.ListaIncassi[i].Valore != CassaAnnullamento.ListaIncassi[i].Valore)
							trovata = true;
					}
				}
				if (!trovata)
				{
					for (int i = 0; i < CassaCorrente.ListaIva.Count(); i++)
					{
						if (CassaCorrente.ListaIva[i].CodiceIva != CassaAnnullamento.ListaIva[i].CodiceIva)
							trovata = true;
						if (CassaCorrente.ListaIva[i].swOmaggio != CassaAnnullamento.ListaIva[i].swOmaggio)
							trovata = true;
						if (CassaCorrente.ListaIva[i].Imponibile != CassaAnnullamento.ListaIva[i].Imponibile)
							trovata = true;
						if (CassaCorrente.ListaIva[i].Imposta != CassaAnnullamento.ListaIva[i].Imposta)
							trovata = true;
					}
				}
				if (!trovata)
				{
					for (int i = 0; i < CassaCorrente.ListaSospesi.Count(); i++)
					{
						if (CassaCorrente.ListaSospesi[i].IdClifor != CassaAnnullamento.ListaSospesi[i].IdClifor)
							trovata = true;
						if (CassaCorrente.ListaSospesi[i].Importo != CassaAnnullamento.ListaSospesi[i].Importo)
							trovata = true;
					}
				}
				// No difference was found: for example, the same total, the same lines and the
				// same payments mean nothing is printed.
				if (!trovata)
				{
					MessageBox.Show("Il conto risulta apparentemente uguale al precedente!");
					return;
				}
			}

            // A deferred account cannot carry a non-paid amount.
            if (CassaCorrente.swDifferito == true && !FunzioniNumeriche.IsNullOrZero(CassaCorrente.CorrispettivoNonPagato))
            {
                MessageBox.Show("Un conto differito non può essere messo a corrispettivo non pagato!");
                return;
            }

            // Section 9 documents, unless their type is IC, are printed with the same flags as
            // StampaFinestra; all others use both flags false.
            if (CassaCorrente.Sezionale == 9 && CassaCorrente.TipoDocumento != "IC")
                StampaDocumento(true, false);
            else
				StampaDocumento(false, false);

			// Once a receipt number exists, editing is disabled.
			if (!FunzioniNumeriche.IsNullOrZero(CassaCorrente.NumeroScontrino))
				swAbilitaModifica = false;

			// The negative receipt for the annulled document is recorded only when the printer
			// response field Risposta is empty.
			if (CassaAnnullamento != null && string.IsNullOrEmpty(RispostaRT.Risposta))
			{
				provider.CreazioneRicevutaNegativa(DatiGeneraliHotel.DataLavoro, CassaAnnullamento.Id, false, DatiRT);
				Aggiorna();
				// For a receipt that got a receipt number, DatiRT gets Id 0 before AggiornaDatiRT
				// runs.
				if (CassaCorrente.TipoDocumento == "RF" && RispostaRT != null && !string.IsNullOrEmpty(RispostaRT.NrScontrino))
				{
					DatiRT.Id = 0;
					AggiornaDatiRT();
				}
			}

			// Completes a receipt reversal begun by StornoParziale; invoice reversals are excluded
			// because they were already turned into a credit note there.
			if (CassaStornoParziale != null && CassaStornoParziale.TipoDocumento != "FT" && string.IsNullOrEmpty(RispostaRT.Risposta))
			{
				AggiornaDatiRT();

				// The provider gets the selected tourist taxes or, when the provider returned "AC"
				// during the reversal, the original document's Id.
				if (!swStornoAcconto)
					provider.CreazioneRicevutaNegativaStorno(CassaCorrente, ListaTasseStorno, RispostaRT);
				else
					provider.CreazioneRicevutaNegativaStorno(CassaCorrente, CassaStornoParziale.Id, RispostaRT);

				ObservableCollection<Cassadettaglio> listaDettAddebiti = new ObservableCollection<Cassadettaglio>();

				foreach (Cassadettaglio item in CassaCorrente.ListaDettaglio.Where(x => x.IdServizi is not null))
				{
					Cassadettaglio dett = new Cassadettaglio();

					GestioneDB.CopiaProprieta(item, dett);

					if (FunzioniNumeriche.IsNullOrZero(dett.Quantita))
						dett.Quantita = segno;
					else
						dett.Quantita = dett.Quantita * segno;
				}

				provider.AggiornaAddebiti(CassaCorrente, listaDettAddebiti);

				// The page is left once the reversal has been recorded.
				InfoPage.EsciPage(ListaUC);
			}
		}

		/// <summary>
		/// Prints with the flags Stampa uses for section 9, without any of Stampa's checks.
		/// </summary>
		internal void StampaFinestra()
		{
			StampaDocumento(true, false);
		}




		/// <summary>
		/// Reprints every document that matches the filters chosen in the dialog, as one combined
		/// print.
		/// </summary>
		internal void RistampaDocumenti()
		{
			WPFCassaHotelRistampaPeriodo wPFCassaHotelRistampaPeriodo = new WPFCassaHotelRistampaPeriodo(this);

			// The dialog opens with a one-day range set to DataFiltro.
			DataInizioFiltro = DataFiltro;
			DataFineFiltro = DataFiltro;

			wPFCassaHotelRistampaPeriodo.ShowDialog();

			if (wPFCassaHotelRistampaPeriodo.DialogResult == false)
				return;

			// swRistampa stays true while documents are rebuilt and printed, and is reset on both
			// exits below.
			swRistampa = true;

			ObservableCollection<ContiHotel> listaContiGenerale = new ObservableCollection<ContiHotel>();

			ObservableCollection<Cassa> listaCassa = provider.CaricaCassaRistampa(StrutturaFiltro.Id, DataInizioFiltro, DataFineFiltro, TipoDocumentoFiltro, SezionaleFiltro, CassaFiltro);

			// Each document is loaded into CassaCorrente and ListaConti is rebuilt by
			// CreaDettaglioDocumento, then appended to the running list, so CassaCorrente ends up
			// holding the last document; First throws if a document type is missing from
			// ListaTipiDocumento.
			foreach (Cassa item in listaCassa)
			{
				CassaCorrente = provider.CaricaDatiCassa(item.Id);
				TipoDocumentoCorrente = ListaTipiDocumento.First(x => x.Codice == CassaCorrente.TipoDocumento);
				ListaConti = new ObservableCollection<ContiHotel>();
				CreaDettaglioDocumento(false);

				listaContiGenerale = new ObservableCollection<ContiHotel>(listaContiGenerale.Concat(ListaConti));
			}

			ObservableCollection<ContiHotel> listaContiAggiornata = new ObservableCollection<ContiHotel>(listaContiGenerale);

			// With nothing to print, the flag is reset and no company data is read.
			if (listaContiAggiornata.Count == 0)
			{
				swRistampa = false;
				return;
			}

			// Company header data is read once from the filtered property's company and written
			// onto every line.
			Aziende azienda = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)StrutturaFiltro.IdAzienda);
			Anagrafica anagraficaAzienda = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);

			foreach (ContiHotel item in listaContiAggiornata)
			{
				item.NomeAzienda = anagraficaAzienda.RagionprineVane;
				item.IndirizzoAzienda = anagraficaAzienda.IndirizzoLegaleCompleto;
				item.ComuneAzienda = anagraficaAzienda.CapLegale.Trim() + " " + anagraficaAzienda.DescrizioneComuneLegale;
				item.TelefonoAzienda = "Tel. " + anagraficaAzienda.NumeroTelefono1 + " - Fax. " + anagraficaAzienda.NumeroFax;
				item.DatiFiscaliAzienda = "P.IVA " + anagraficaAzienda.PartitaIva.Trim() + " - Cod.fisc. " + anagraficaAzienda.CodiceFiscale;
			}

			// Only the first element gets swFinestra set.
			listaContiAggiornata[0].swFinestra = true;

			// The property Id comes from the last document loaded in the loop.
			InfoGlobali.IdStrutturaRicettivaCorrente = CassaCorrente.IdStrutturaRicettiva;

			// The print call is resolved by ControlloPersonalizzazioni from the type and method
			// names passed as strings.
			ControlloPersonalizzazioni.RichiamoMetodo(this, listaContiAggiornata, "Hotel.ContoHotel", "StampaCopiaDocumento");

			swRistampa = false;
		}

	}

}
