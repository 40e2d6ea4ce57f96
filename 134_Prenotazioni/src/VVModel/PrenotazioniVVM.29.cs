/*
 * Runs the quote workflow of the booking view model: it lists quotes through the provider using
 * the filter properties, opens a new or existing quote, and builds a price grid of room types
 * against price lists and arrangements. CalcolaPreventivi collects availability for each structure
 * and then calls DisegnaPrezzi, which rebuilds the panels of UCPreventivi and creates one
 * PrezziPreventivi for each priced cell, bound to that cell's checkbox. Checking a cell adds a
 * clone of its price to PreventivoCorrente.ListaImpegno, and unchecking removes a matching line;
 * both recompute the quote total. RegistraPreventivo checks the description, the client name and
 * the lines before saving, reloading the list and leaving the page.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows.Media;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.DataAccess;
using StackPanel = Controlli.StackPanel;
using CheckBox = Controlli.CheckBox;
using TextBlock = Controlli.TextBlock;
using Border = Controlli.Border;

namespace Prenotazioni.VVModel
{
	public partial class PrenotazioniVVM : INotifyPropertyChanged
	{
		#region PREVENTIVI
		internal void Preventivi()
		{
			InfoPage.VediPage<UCPrenotazioniPreventivi>(ListaUC, this);
		}
		internal void GetPreventivi()
		{
			// Every filter property takes part in the query, and the date mode is passed as the
			// code of TipoDatePreventivi. RegistraPreventivo calls this again after a save so the
			// list shows the new quote.
			ListaPreventivi = provider.GetPreventivi(DataInizioPreventiviFiltro, DataFinePreventiviFiltro, DescrizionePreventiviFiltro, ReferenteFiltro, ListaStatoPreventivoFiltro, IdStrutturaRicettivaPreventiviFiltro, TipoDatePreventivi.Codice);
		}

		internal void AggiungiPreventivo()
		{
			// Any quote already open is replaced by an empty one. In debug mode the availability
			// dates are preset to today and seven days later, so the grid can be computed at once.
			PreventivoCorrente = new PreventivoPrenotazione();
			if (InfoGlobali.ModalitaDebug)
			{
				DataInizioPreventivi = DateTime.Today;
				DataFinePreventivi = DateTime.Today.AddDays(7);
			}
			InfoPage.CambiaPage<UCPrenotazioniPreventiviGestione>(ListaUC, this);
		}

		internal void RicercaPreventivo(int numero)
		{
			int? IdPreventivo = provider.RecuperaIdPreventivo(numero);
			// A null or zero id means no quote has that number, and the method returns without
			// changing the page.
			if (FunzioniNumeriche.IsNullOrZero(IdPreventivo)) 
				return;
			ModificaPreventivo((int)IdPreventivo);
		}

		internal void ModificaPreventivo(int idpreventivo)
		{
			// The loaded quote becomes current before StoricoPreventivo runs.
			PreventivoCorrente = provider.GetPreventivo(idpreventivo);
			StoricoPreventivo();
		}

		internal void ModificaPreventivo(Preventivistorico storico)
		{
			// The history entry's lines are split by Tipo: "C" goes to ListaImpegno, "S" to
			// ListaServizi and "R" to ListaRisorse. A line with any other Tipo is dropped. Only
			// these three lists of the current quote are replaced; its other fields are kept.
			ObservableCollection<PrezziPreventivi> listatot = provider.GetImpegnoStorico(storico.Id);
			PreventivoCorrente.ListaImpegno = new ObservableCollection<PrezziPreventivi>(listatot.Where(x => x.Tipo == "C"));
			PreventivoCorrente.ListaServizi = new ObservableCollection<PrezziPreventivi>(listatot.Where(x => x.Tipo == "S"));
			PreventivoCorrente.ListaRisorse = new ObservableCollection<PrezziPreventivi>(listatot.Where(x => x.Tipo == "R"));
			CalcolaTotalePreventivo();
			InfoPage.CambiaPage<UCPrenotazioniPreventiviGestione>(ListaUC, this);
		}

		/// <summary>
		/// Totale is rebuilt from zero out of the three lists, so this can be called after any add,
		/// remove or edit without the total drifting.
		/// </summary>
		internal void CalcolaTotalePreventivo()
		{
			// Each group is rounded to two decimals on bridator own before the groups are added.
			// Services are also multiplied by Giorni, while room lines and resources are not.
			PreventivoCorrente.Totale = FunzioniNumeriche.Arrotonda(PreventivoCorrente.ListaImpegno.Sum(x => x.Valore.Value * x.Quantita), 2);
			// For example, a service at 12.50 with quantity 2 over 3 days adds 75.00.
			PreventivoCorrente.Totale += FunzioniNumeriche.Arrotonda(PreventivoCorrente.ListaServizi.Sum(x => x.Valore.Value * x.Quantita * x.Giorni), 2);
			PreventivoCorrente.Totale += FunzioniNumeriche.Arrotonda(PreventivoCorrente.ListaRisorse.Sum(x => x.Valore.Value * x.Quantita), 2);
		}


		internal void CalcolaPreventivi()
		{
			// Nothing is computed unless both dates are set and the end date is strictly later
			// than the start date. In that case the previous availability and grid are left as
			// they were.
			if (FunzioniNumeriche.IsNullOrZero(DataInizioPreventivi) || FunzioniNumeriche.IsNullOrZero(DataFinePreventivi) || DataFinePreventivi <= DataInizioPreventivi) 
				return;
			// Builds one entry per structure, each holding one count per room type in
			// ListaTipologieCamere order. The provider is called once for each structure and type
			// pair, so 2 structures and 3 types make 6 calls.
			ListaDisponibilitaPreventivi = new();
			foreach (Strutturericettive item in ListaStruttureRicettive)
			{
				ElencoDisponibilitaPreventivi elemento = new()
				{
					IdStrutturaRicettiva = (int)item.Id,
				};

				foreach (Tipologierisorse itemcart in ListaTipologieCamere)
				{
					elemento.ListaDisponibilita.Add(new DisponibilitaPreventivi()
					{
						IdTipologia = itemcart.Id,
						CamereDisponibili = provider.CalcolaDisponibilitaPreventivi((DateTime)DataInizioPreventivi, (DateTime)DataFinePreventivi, (int)item.Id, itemcart.Id)
					});
				}
				ListaDisponibilitaPreventivi.Add(elemento);
			}
			DisegnaPrezzi();
		}

		internal void DisegnaPrezzi()
		{
			// ListaPrezziPreventivi is reset together with the panels, so it holds only the cells
			// of the grid now shown.
			ListaPrezziPreventivi = new();
			UCPreventivi.stackIntestazioneDescrizioni.Children.Clear();
			UCPreventivi.stackDescrizioni.Children.Clear();
			UCPreventivi.stackIntesta.Children.Clear();
			UCPreventivi.stackDettaglio.Children.Clear();
			// A blank 250-wide header sits above the label column, so the type headers line up
			// with the 170-wide columns beside it.
			UCPreventivi.stackIntestazioneDescrizioni.Children.Add(CasellaIntestazionePreventivi("", 250, TextAlignment.Left));

			// colonna starts at 0 and is incremented before use, so the first type gets
			// "stackColonna01".
			int colonna = 0;
			foreach (Tipologierisorse item in ListaTipologieCamere)
			{
				UCPreventivi.stackIntesta.Children.Add(CasellaIntestazionePreventivi(item.Codice, 170, TextAlignment.Center));
				colonna++;
				// The two-digit name is the only link between a room type and bridator column. The
				// availability and price loops below find the column again by this name, not by
				// position.
				StackPanel stk = new StackPanel
				{
					Name = "stackColonna" + colonna.ToString("00"),
					CanVerticallyScroll = true,
					CanHorizontallyScroll = false,
					Orientation = Orientation.Vertical,
				};
				UCPreventivi.stackDettaglio.Children.Add(stk);
			}

			foreach (ElencoDisponibilitaPreventivi item in ListaDisponibilitaPreventivi)
			{
				string nomestruttura = "Disponibilità  ";
				// With a single structure the row gets a generic label. With more than one, each
				// row shows the description of its structure.
				if (ListaDisponibilitaPreventivi.Count() > 1)
					nomestruttura = ListaStruttureRicettive.FirstOrDefault(x => x.Id == item.IdStrutturaRicettiva).Descrizione;
				UCPreventivi.stackDescrizioni.Children.Add(CasellaCorpoDisponibilita(nomestruttura, 250, TextAlignment.Right));
				foreach (DisponibilitaPreventivi itemcolonna in item.ListaDisponibilita)
				{
					Tipologierisorse tiprisorsa = ListaTipologieCamere.First(x => x.Id == itemcolonna.IdTipologia);
					// The column number is the type's position in ListaTipologieCamere plus one,
					// matching the numbering used when the columns were created. The third type,
					// for example, maps to "stackColonna03".
					colonna = ListaTipologieCamere.IndexOf(tiprisorsa) + 1;
					string nomecolonna = "stackColonna" + colonna.ToString("00");
					List<FrameworkElement> list = UCPreventivi.stackDettaglio.Children.Cast<FrameworkElement>().ToList();
					IEnumerable<StackPanel> strl = list.OfType<StackPanel>();
					StackPanel st = strl.FirstOrDefault(x => x.Name == nomecolonna);
					// If no column carries the name, the cell is skipped instead of being placed
					// in another column.
					if (st != null)
					{
						st.Children.Add(CasellaCorpoDisponibilita(itemcolonna.CamereDisponibili.ToString(), 170, TextAlignment.Center));
					}
				}
			}

			foreach (Ctrhotel item in ListaListiniPortali)
			{
				// The label's height is 20 per arrangement, so with 4 arrangements it is 80 high
				// and matches the price cell beside it.
				UCPreventivi.stackDescrizioni.Children.Add(CasellaCorpoPreventivi(item.Descrizione, 250, TextAlignment.Left));
				foreach (Tipologierisorse itemtiprisorse in ListaTipologieCamere)
				{
					colonna = ListaTipologieCamere.IndexOf(itemtiprisorse) + 1;
					string nomecolonna = "stackColonna" + colonna.ToString("00");

					List<FrameworkElement> list = UCPreventivi.stackDettaglio.Children.Cast<FrameworkElement>().ToList();
					IEnumerable<StackPanel> strl = list.OfType<StackPanel>();
					StackPanel st = strl.FirstOrDefault(x => x.Name == nomecolonna);

					if (st != null)
					{
						// Each price list and type pair gets one vertical panel. Inside it, each
						// arrangement gets one horizontal row with a checkbox, the arrangement
						// code and the price.
						StackPanel stackoggetto = new StackPanel
						{
							Orientation = Orientation.Vertical,
							CanVerticallyScroll = false,
							CanHorizontallyScroll = false
						};

						foreach (Servizi itemarrangiamenti in ListaArrangiamenti)
						{
							StackPanel stackriga = new StackPanel
							{
								Orientation = Orientation.Horizontal,
								Name = "stackOggetto" + colonna.ToString("00"),
								CanVerticallyScroll = false,
								CanHorizontallyScroll = false
							};

							CheckBox cb = new CheckBox
							{
								Width = 16,
								Height = 16,
								VerticalAlignment = VerticalAlignment.Top,
								HorizontalAlignment = HorizontalAlignment.Left,
								Margin = new Thickness(2, 1, 0, 0)
							};
							stackriga.Children.Add(cb);

							stackriga.Children.Add(CasellaCorpoPreventiviDettaglio(" " + itemarrangiamenti.Codice, 40, TextAlignment.Left));

							string stampaprezzo = string.Empty;

							// The price is for the whole stay with the current guest counts. A
							// null or zero price leaves the checkbox disabled and the price text
							// empty, and no PrezziPreventivi is recorded for that cell.
							decimal? prezzo = provider.CalcolaPreventivo(DatiGeneraliHotel, (DateTime)DataInizioPreventivi, (DateTime)DataFinePreventivi, item.Id, itemtiprisorse.Id, itemarrangiamenti.Id, NumeroAdultiPreventivi, NumeroInfantiPreventivi, NumeroBambiniPreventivi, NumeroRagazziPreventivi);
							if (!FunzioniNumeriche.IsNullOrZero(prezzo))
							{
								// For example, 420.00 over 7 days is shown as "420.00 (60.00) ",
								// which is the total followed by the price per day.
								int giorni = ((DateTime)DataFinePreventivi).Subtract((DateTime)DataInizioPreventivi).Days;
								decimal ppg = FunzioniNumeriche.Arrotonda((decimal)prezzo / giorni, 2);
								stampaprezzo = prezzo.Value.ToString("####0.00") + " (" + ppg.ToString("###0.00") + ") ";
								var pp = new PrezziPreventivi
								{
									IdListino = item.Id,
									IdTipologia = itemtiprisorse.Id,
									IdServizio = itemarrangiamenti.Id,
									Valore = prezzo,
								};
								ListaPrezziPreventivi.Add(pp);

								// The checkbox state is tied to pp.Selezione, and Tag holds pp, so
								// the handlers can reach the priced cell from the sender alone.
								Binding myBinding = new Binding("Selezione")
								{
									Source = pp
								};
								cb.SetBinding(CheckBox.IsCheckedProperty, myBinding);
								cb.Checked += new RoutedEventHandler(Cb_Checked);
								cb.Unchecked += new RoutedEventHandler(Cb_Unchecked);
								cb.Tag = pp;

							}
							else
							{
								cb.IsEnabled = false;
							}


							stackriga.Children.Add(CasellaCorpoPreventiviDettaglio(stampaprezzo, 110, TextAlignment.Right));
							stackoggetto.Children.Add(stackriga);
						}
						st.Children.Add(CasellaPreventivi(stackoggetto));
					}
				}
			}
		}

		/// <summary>
		/// The clone gets quantity 1, the grid dates, and type and service codes looked up by id.
		/// Guest counts are copied only where they are non-zero, so a zero count keeps whatever the
		/// clone already carried. Its Totale is Valore times 1, and then the quote total is
		/// recomputed.
		/// </summary>
		private void Cb_Checked(object sender, RoutedEventArgs e)
		{
			CheckBox s = sender as CheckBox;
			PrezziPreventivi prezzo = s.Tag as PrezziPreventivi;
			// The line added to the quote is a clone. Changing bridator quantity, dates or guests
			// leaves the grid price and bridator checkbox binding untouched.
			PrezziPreventivi impegno = prezzo.Clone() as PrezziPreventivi;
			impegno.Quantita = 1;
			impegno.DataInizio = (DateTime)DataInizioPreventivi;
			impegno.DataFine = (DateTime)DataFinePreventivi;
			impegno.CodiceTipologia = ListaTipologieCamere.First(x => x.Id == impegno.IdTipologia).Codice;
			impegno.CodiceServizio = ListaArrangiamenti.First(x => x.Id == impegno.IdServizio).Codice;
			if (NumeroAdultiPreventivi != 0) impegno.Adulti = NumeroAdultiPreventivi;
			if (NumeroInfantiPreventivi != 0) impegno.Infanti = NumeroInfantiPreventivi;
			if (NumeroBambiniPreventivi != 0) impegno.Bambini = NumeroBambiniPreventivi;
			if (NumeroRagazziPreventivi != 0) impegno.Ragazzi = NumeroRagazziPreventivi;
			impegno.Totale = impegno.Valore * impegno.Quantita;
			PreventivoCorrente.ListaImpegno.Add(impegno);
			CalcolaTotalePreventivo();
		}

		private void Cb_Unchecked(object sender, RoutedEventArgs e)
		{
			CheckBox s = sender as CheckBox;
			PrezziPreventivi prezzo = s.Tag as PrezziPreventivi;
			// The line is found by list, type and service ids rather than by reference. A matching
			// line that came from elsewhere can therefore be removed, and if several lines match,
			// only the first is removed.
			PrezziPreventivi elimina = PreventivoCorrente.ListaImpegno.First(x => x.IdListino == prezzo.IdListino && x.IdTipologia == prezzo.IdTipologia && x.IdServizio == prezzo.IdServizio);
			PreventivoCorrente.ListaImpegno.Remove(elimina);
			CalcolaTotalePreventivo();
		}

		/// <summary>
		/// Header cells are 20 high with white text on light grey. The border takes its size from
		/// the text block.
		/// </summary>
		private Border CasellaIntestazionePreventivi(string testo, int larghezza, TextAlignment allineamento)
		{
			TextBlock tx = new()
			{
				Text = testo,
				Width = larghezza,
				Height = 20,
				HorizontalAlignment = HorizontalAlignment.Left,
				Foreground = Brushes.White,
				Background = Brushes.LightGray,
				TextAlignment = allineamento
			};
			return CasellaPreventivi(tx);
		}

		private Border CasellaCorpoPreventivi(string testo, int larghezza, TextAlignment allineamento)
		{
			// The label is 20 high per arrangement, so it spans the same height as the price cells
			// in its row.
			TextBlock tx = new()
			{
				Text = testo,
				Width = larghezza,
				Height = ListaArrangiamenti.Count() * 20,
				HorizontalAlignment = HorizontalAlignment.Left,
				TextAlignment = allineamento,
				Foreground = Brushes.Black,
				Background = Brushes.White,
			};
			return CasellaPreventivi(tx);
		}

		private Border CasellaCorpoPreventiviDettaglio(string testo, int larghezza, TextAlignment allineamento)
		{
			TextBlock tx = new()
			{
				Text = testo,
				Width = larghezza,
				Height = 20,
				HorizontalAlignment = HorizontalAlignment.Left,
				TextAlignment = allineamento,
				Foreground = Brushes.Black,
				Background = Brushes.White,
			};
			return CasellaPreventivi(tx);
		}


		private Border CasellaCorpoDisponibilita(string testo, int larghezza, TextAlignment allineamento)
		{
			// Availability cells use an Azure background, which sets them apart from the white
			// price rows.
			TextBlock tx = new()
			{
				Text = testo,
				Width = larghezza,
				Height = 20,
				HorizontalAlignment = HorizontalAlignment.Left,
				TextAlignment = allineamento,
				Foreground = Brushes.Black,
				Background = Brushes.Azure,
			};
			return CasellaPreventivi(tx);
		}
		/// <summary>
		/// The border copies the text block's width and height, so each framed cell keeps the width
		/// chosen by its caller, 170 or 250.
		/// </summary>
		private Border CasellaPreventivi(TextBlock l)
		{
			Border bc = new()
			{
				BorderThickness = new Thickness(1),
				BorderBrush = Brushes.Black,
				HorizontalAlignment = HorizontalAlignment.Left,
				VerticalAlignment = VerticalAlignment.Top,
				Width = l.Width,
				Height = l.Height,
				Child = l
			};
			return bc;
		}
		/// <summary>
		/// Price cells are fixed at 170 wide, matching the header cells. Their height is 20 per
		/// arrangement, the same as the labels built by CasellaCorpoPreventivi, so the rows align.
		/// </summary>
		private Border CasellaPreventivi(StackPanel stk)
		{
			Border bc = new()
			{
				BorderThickness = new Thickness(1),
				BorderBrush = Brushes.Black,
				HorizontalAlignment = HorizontalAlignment.Left,
				VerticalAlignment = VerticalAlignment.Top,
				Width = 170,
				Height = ListaArrangiamenti.Count() * 20,
				Child = stk
			};
			return bc;
		}

		internal void ModificaRigoPreventivo()
		{
			// The selected line is kept before the dialog opens. A false result sets the property
			// back to it. Any other result recomputes the line total as Valore times Quantita and
			// then the quote total.
			PrezziPreventivi prezzo = PrezziPreventiviCorrente;
			WPFPreventiviModifica w = new(this);
			bool? ris = w.ShowDialog();
			if (ris == false)
			{
				PrezziPreventiviCorrente = prezzo;
			}
			else
			{
				PrezziPreventiviCorrente.Totale = PrezziPreventiviCorrente.Valore * PrezziPreventiviCorrente.Quantita;
				CalcolaTotalePreventivo();
			}
		}

		/// <summary>
		/// The checks run in order: description, then name, then lines. The description falls back
		/// to the client name when it is empty, and saving happens only when all checks pass.
		/// </summary>
		internal void RegistraPreventivo()
		{
			// When a surname is present, RagionprineVane is always rebuilt as surname plus name,
			// replacing any earlier value.
			if (!string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.Cognome))
				PreventivoCorrente.AnagraficaCliente.RagionprineVane = PreventivoCorrente.AnagraficaCliente.Cognome + " " + PreventivoCorrente.AnagraficaCliente.Nome;
			if (string.IsNullOrEmpty(PreventivoCorrente.Descrizione) && !string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.RagionprineVane))
				PreventivoCorrente.Descrizione = PreventivoCorrente.AnagraficaCliente.RagionprineVane;
			if (string.IsNullOrEmpty(PreventivoCorrente.Descrizione))
			{
				MessageBox.Show("Inserire una descrizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			}
			else if (string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.RagionprineVane) && (!(string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.NumeroTelefono1) && string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.NumeroCellulare)) || !string.IsNullOrEmpty(PreventivoCorrente.AnagraficaCliente.IndirizzoEmail)))
			{
				MessageBox.Show("Inserire almeno il cognome!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			}
			else if (PreventivoCorrente.ListaImpegno.Count() == 0)
			{
				MessageBox.Show("Inserire almeno un impegno!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			}
			else
			{
				// After saving, the list is reloaded with the current filters before the page is
				// closed.
				provider.RegistraPreventivo(PreventivoCorrente);
				GetPreventivi();
				InfoPage.EsciPage(ListaUC);
			}
		}

		/// <summary>
		/// Unlike the grid lookup in DisegnaPrezzi, this call also passes the supplement, the
		/// discount and the room-only discount flag of the line being edited.
		/// </summary>
		internal void CalcolaPrezzoPreventivo()
		{
			// The line is repriced with bridator own dates and guest counts, plus bridator supplement and
			// discount. Missing guest counts are converted through ToInt. Valore is updated here,
			// but the line total and the quote total are not.
			PrezziPreventiviCorrente.Valore = provider.CalcolaPreventivo(
				DatiGeneraliHotel,
				PrezziPreventiviCorrente.DataInizio,
				PrezziPreventiviCorrente.DataFine,
				PrezziPreventiviCorrente.IdListino,
				PrezziPreventiviCorrente.IdTipologia,
				(int)PrezziPreventiviCorrente.IdServizio,
				FunzioniNumeriche.ToInt(PrezziPreventiviCorrente.Adulti),
				FunzioniNumeriche.ToInt(PrezziPreventiviCorrente.Infanti),
				FunzioniNumeriche.ToInt(PrezziPreventiviCorrente.Bambini),
				FunzioniNumeriche.ToInt(PrezziPreventiviCorrente.Ragazzi),
				PrezziPreventiviCorrente.Supplemento,
				PrezziPreventiviCorrente.Sconto,
				PrezziPreventiviCorrente.swScontoSoloCamera
			);
		}
		#endregion
	}
}
