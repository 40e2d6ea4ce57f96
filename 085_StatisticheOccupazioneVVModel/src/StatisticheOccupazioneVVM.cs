/*
 * Builds occupancy statistics for a hotel year and shows them as report previews or exports them
 * to a spreadsheet. The constructor loads the filter lists through the provider and picks default
 * filters. CambiaListaTipiStampa then offers print kinds that match the chosen occupancy kind.
 * Stampa uses the pair of TipoStampa and TipoOccupazione codes to pick one tabulato or chart path.
 * Each path loads daily rows from the provider, fills in the capacity per day, aggregates by month
 * where needed, and opens an ElsatixRepo preview. Esporta writes day-by-day room occupancy for
 * open days into a workbook on the shared server folder.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using LibreriaHotel.Model;
using Main;
using Libreria;
using StatisticheOccupazione.DataAccess;
using StatisticheOccupazione.Model;
using LibreriaHotel;

namespace StatisticheOccupazione.VVModel
{
	/// <summary>
	/// View model bound by the UI. Every public property raises PropertyChanged, so filters set
	/// from code (the constructor, CambiaListaTipiStampa) show up in the bound controls at once.
	/// </summary>
	public class StatisticheOccupazioneVVM : INotifyPropertyChanged
	{
		public event PropertyChangedEventHandler PropertyChanged;

		#region Listeners
		/// <summary>
		/// Public stack of user controls; nothing in this class reads or writes it.
		/// </summary>
		public Stack<System.Windows.Controls.UserControl> ListaUC;
		/// <summary>
		/// Both exclusion switches start as true, so options and closed periods are excluded until
		/// the user clears them.
		/// </summary>
		Boolean swesclusioneopzioni = true;
		Boolean swesclusionechiuse = true;
		#endregion
		/// <summary>
		/// Data source for every load in this class; it is given once in the constructor and never
		/// replaced.
		/// </summary>
		StatisticheOccupazioneProvider provider;

		/// <summary>
		/// Hotel-wide data read once in the constructor; its DataLavoro sets the starting year.
		/// </summary>
		public Obvitix DatiGeneraliHotel { get; set; }


		#region Proprietà

		int annocorrente;
		/// <summary>
		/// Year used by every load and report heading. The comparative chart also reads
		/// AnnoCorrente - 1, and Stampa refuses any value below 2000.
		/// </summary>
		public int AnnoCorrente
		{
			get { return annocorrente; }
			set
			{
				annocorrente = value;
				OnPropertyChanged("AnnoCorrente");
			}
		}

		Strutturericettive strutturafiltro;
		/// <summary>
		/// Selected structure; its Id goes to every provider call, and its Descrizione goes into
		/// every report heading.
		/// </summary>
		public Strutturericettive StrutturaFiltro
		{
			get { return strutturafiltro; }
			set
			{
				strutturafiltro = value;
				OnPropertyChanged("StrutturaFiltro");
			}
		}

		ObservableCollection<Strutturericettive> listastrutture;
		public ObservableCollection<Strutturericettive> ListaStrutture
		{
			get { return listastrutture; }
			set
			{
				listastrutture = value;
				OnPropertyChanged("ListaStrutture");
			}
		}

		ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipioccupazione;
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiOccupazione
		{
			get { return listatipioccupazione; }
			set
			{
				listatipioccupazione = value;
				OnPropertyChanged("ListaTipiOccupazione");
			}
		}

		Libreria.GestioneTabelle.Tabelle tipooccupazione;
		/// <summary>
		/// Occupancy kind: "P" for bed places, "C" for rooms, "T" for room types. Its Codice drives
		/// both CambiaListaTipiStampa and the dispatch in Stampa.
		/// </summary>
		public Libreria.GestioneTabelle.Tabelle TipoOccupazione
		{
			get { return tipooccupazione; }
			set
			{
				tipooccupazione = value;
				OnPropertyChanged("TipoOccupazione");
			}
		}

		ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa
		{
			get { return listatipistampa; }
			set
			{
				listatipistampa = value;
				OnPropertyChanged("ListaTipiStampa");
			}
		}

		Libreria.GestioneTabelle.Tabelle tipostampa;
		/// <summary>
		/// Print kind: "T" tabulato, "M" monthly, "A" annual, "C" comparative chart. It is reset to
		/// the first entry each time CambiaListaTipiStampa rebuilds the list.
		/// </summary>
		public Libreria.GestioneTabelle.Tabelle TipoStampa
		{
			get { return tipostampa; }
			set
			{
				tipostampa = value;
				OnPropertyChanged("TipoStampa");
			}
		}

		ObservableCollection<Tipologierisorse> listatipologie;
		public ObservableCollection<Tipologierisorse> ListaTipologie
		{
			get { return listatipologie; }
			set
			{
				listatipologie = value;
				OnPropertyChanged("ListaTipologie");
			}
		}

		Tipologierisorse tipologiafiltro;
		/// <summary>
		/// Room-type filter; its Codice is passed to the room loads, and an empty Codice means no
		/// room-type restriction in the report heading.
		/// </summary>
		public Tipologierisorse TipologiaFiltro
		{
			get { return tipologiafiltro; }
			set
			{
				tipologiafiltro = value;
				OnPropertyChanged("TipologiaFiltro");
			}
		}

		public Boolean swEsclusioneOpzioni
		{
			get { return swesclusioneopzioni; }
			set
			{
				swesclusioneopzioni = value;
				OnPropertyChanged("swEsclusioneOpzioni");
			}
		}

		public Boolean swEsclusioneChiuse
		{
			get { return swesclusionechiuse; }
			set
			{
				swesclusionechiuse = value;
				OnPropertyChanged("swEsclusioneChiuse");
			}
		}

		bool swincludioverbooking;
		/// <summary>
		/// Starts false and is passed only to the room and room-type loads; bed-place loads ignore
		/// it.
		/// </summary>
		public bool swIncludiOverbooking
		{
			get { return swincludioverbooking; }
			set
			{
				swincludioverbooking = value;
				OnPropertyChanged("swIncludiOverbooking");
			}
		}

		bool swescludinonassegnate;
		public bool swEscludiNonAssegnate
		{
			get { return swescludinonassegnate; }
			set
			{
				swescludinonassegnate = value;
				OnPropertyChanged("swEscludiNonAssegnate");
			}
		}


		#endregion


		#region Inizializzazioni

		/// <summary>
		/// Order matters here: the year depends on DatiGeneraliHotel, and the print list depends on
		/// TipoOccupazione. An empty structure list makes ListaStrutture[0] throw.
		/// </summary>
		public StatisticheOccupazioneVVM(StatisticheOccupazioneProvider provider)
		{
			this.provider = provider;

			DatiGeneraliHotel = VarieHotel.GetObviTix();
			AnnoCorrente = DatiGeneraliHotel.DataLavoro.Year;

			ListaStrutture = this.provider.CaricaStrutture();
			// The "TUTTE" entry with Id 0 is appended only when there is more than one structure,
			// and at the end of the list. The default selection is therefore the first real
			// structure, never "TUTTE".
			if (ListaStrutture.Count() > 1) ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
			StrutturaFiltro = ListaStrutture[0];

			ListaTipologie = this.provider.CaricaTipologie();
			// This "TUTTE" entry is inserted first and made without a Codice. It becomes the
			// default, and StampaTabulatoCamere then adds no room-type text to the heading.
			ListaTipologie.Insert(0, new Tipologierisorse() { Descrizione = "TUTTE" });
			TipologiaFiltro = ListaTipologie[0];

			// The three occupancy kinds are fixed in code. Their codes must match the cases in
			// CambiaListaTipiStampa and Stampa.
			ListaTipiOccupazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipiOccupazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "POSTI LETTO" });
			ListaTipiOccupazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "CAMERE" });
			ListaTipiOccupazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TIPOLOGIE" });

			TipoOccupazione = ListaTipiOccupazione[0];

			// Must run after TipoOccupazione is set, because the list of print kinds depends on
			// bridator Codice.
			CambiaListaTipiStampa();

			if ((DateTime.Today.Month == 8 && DateTime.Today.Year == 2014))
			{
				AnnoCorrente--;
				TipoStampa = ListaTipiStampa[3];
			}

			// For this one licence code the overbooking switch starts on; the same code also picks
			// a different room tabulato layout.
			if (InfoGlobali.LicenzaUso == "792") swIncludiOverbooking = true;

		}

		/// <summary>
		/// Rebuilds the print list from scratch instead of editing it, then selects TABULATO. A
		/// selection that is not valid for the new occupancy kind is therefore never kept.
		/// </summary>
		internal void CambiaListaTipiStampa()
		{
			ListaTipiStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TABULATO" });

			// Only "P" and "C" get the three chart kinds. "T" (room types) keeps TABULATO alone,
			// because Stampa has no chart branch for room types.
			switch (TipoOccupazione.Codice)
			{
				case "P":
				case "C":
					ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "MENSILE (GRAFICO)" });
					ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "ANNUALE (GRAFICO)" });
					ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "COMPARATIVA (GRAFICO)" });
					break;
				default:
					break;
			}
			TipoStampa = ListaTipiStampa[0];
		}
		#endregion



		/// <summary>
		/// The null check covers the case where no view is bound yet; the constructor raises events
		/// before any subscriber can exist.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
			{
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}


		#region Funzionalità Stample (Open L'Anteprima)

		/// <summary>
		/// Dispatches on the print kind first and the occupancy kind second. A pair with no
		/// matching case, such as a chart for "T", does nothing.
		/// </summary>
		internal void Stampa()
		{
			// The year guard runs before any data access, so a bad year shows an error and loads
			// nothing.
			if (AnnoCorrente < 2000)
			{
				MessageBox.Show("Impostare correttamente l'anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}
			ObservableCollection<DatiGiornalieri> listadati = null;
			ObservableCollection<DatiGiornalieri> listadatiac = null;
			ObservableCollection<DatiGiornalieri> listadatiap = null;

			switch (TipoStampa.Codice)
			{
				case "T":
					// The tabulato paths load their own data, so the local lists stay null on this
					// branch.
					switch (TipoOccupazione.Codice)
					{
						case "P":
							StampaTabulatoPresenze();
							break;
						case "C":
							StampaTabulatoCamere();
							break;
						case "T":
							StampaTabulatoTipologie();
							break;
					}
					break;
				case "M":
					switch (TipoOccupazione.Codice)
					{
						case "P":
							// The wait cursor covers only the provider calls and sorting; it is
							// put back to Arrow before the modal preview opens.
							Mouse.OverrideCursor = Cursors.Wait;
							listadati = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, false);
							// Passed by ref so the provider can add bed-place capacity to the rows
							// just loaded, or replace the list; that is why the list is re-read
							// afterwards.
							provider.CaricaPostiLetto(ref listadati, StrutturaFiltro.Id, AnnoCorrente, swEsclusioneChiuse);
							// Sorting by day gives the chart its rows in date order, whatever
							// order the provider returned.
							listadati = new ObservableCollection<DatiGiornalieri>(listadati.OrderBy(o => o.Giorno));
							Mouse.OverrideCursor = Cursors.Arrow;
							StampaGraficoMensile(listadati, "posti letto");
							break;
						case "C":
							Mouse.OverrideCursor = Cursors.Wait;
							// The room load gets the room-type code and the three booking
							// switches; the closed-period switch goes only to CaricaCamere on the
							// next line.
							listadati = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, false, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);
							provider.CaricaCamere(ref listadati, StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, swEsclusioneChiuse);
							listadati = new ObservableCollection<DatiGiornalieri>(listadati.OrderBy(o => o.Giorno));
							Mouse.OverrideCursor = Cursors.Arrow;
							StampaGraficoMensile(listadati, "camere");
							break;
						default:
							break;
					}
					break;
				case "A":
					switch (TipoOccupazione.Codice)
					{
						case "P":
							Mouse.OverrideCursor = Cursors.Wait;
							listadati = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, false);

							provider.CaricaPostiLetto(ref listadati, StrutturaFiltro.Id, AnnoCorrente, swEsclusioneChiuse);
							listadati = new ObservableCollection<DatiGiornalieri>(listadati.OrderBy(o => o.Giorno));
							Mouse.OverrideCursor = Cursors.Arrow;
							// Same loading as the monthly path; only the report layout and its
							// parameters differ.
							StampaGraficoAnnuale(listadati, "posti letto");
							break;
						case "C":
							Mouse.OverrideCursor = Cursors.Wait;
							listadati = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, false, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);
							provider.CaricaCamere(ref listadati, StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, swEsclusioneChiuse);
							listadati = new ObservableCollection<DatiGiornalieri>(listadati.OrderBy(o => o.Giorno));
							Mouse.OverrideCursor = Cursors.Arrow;
							StampaGraficoAnnuale(listadati, "camere");
							break;
						default:
							break;
					}
					break;
				case "C":
					switch (TipoOccupazione.Codice)
					{
						case "P":
							Mouse.OverrideCursor = Cursors.Wait;
							listadatiac = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, false);
							// Previous year is AnnoCorrente - 1, so the comparison needs data for
							// both years; a year with no rows simply leaves bridator AP or AC fields
							// empty.
							listadatiap = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente - 1, false);

							provider.CaricaPostiLetto(ref listadatiac, StrutturaFiltro.Id, AnnoCorrente, swEsclusioneChiuse);
							provider.CaricaPostiLetto(ref listadatiap, StrutturaFiltro.Id, AnnoCorrente - 1, swEsclusioneChiuse);
							Mouse.OverrideCursor = Cursors.Arrow;
							// The comparison lists are not ordered by day here because
							// UnisciComparazione groups by month and sorts bridator own output.
							StampaGraficoComparazione(UnisciComparazione(listadatiac, listadatiap), "posti letto");
							break;
						case "C":
							Mouse.OverrideCursor = Cursors.Wait;
							listadatiac = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, false, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);
							// The previous-year room load uses the same room type and switches as
							// the current year, so the two years are compared on equal terms.
							listadatiap = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente - 1, TipologiaFiltro.Codice, false, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);

							provider.CaricaCamere(ref listadatiac, StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, swEsclusioneChiuse);
							provider.CaricaCamere(ref listadatiap, StrutturaFiltro.Id, AnnoCorrente - 1, TipologiaFiltro.Codice, swEsclusioneChiuse);

							Mouse.OverrideCursor = Cursors.Arrow;
							StampaGraficoComparazione(UnisciComparazione(listadatiac, listadatiap), "camere");
							break;
						default:
							break;
					}
					break;
				default:
					break;
			}
		}

		/// <summary>
		/// Folds the daily rows of both years into one record per month. Current-year rows fill the
		/// AC fields and previous-year rows fill the AP fields. A month that appears in only one
		/// year still gets a record, with the other side left at its defaults.
		/// </summary>
		ObservableCollection<StampaComparazione> UnisciComparazione(ObservableCollection<DatiGiornalieri> listadatiac, ObservableCollection<DatiGiornalieri> listadatiap)
		{
			var lista = new ObservableCollection<StampaComparazione>();
			StampaComparazione result;

			foreach (var item in listadatiac)
			{
				int mese = item.Giorno.Month;
				// A linear search per row is enough here, because the list never holds more than
				// twelve months.
				result = lista.FirstOrDefault(x => x.Mese == mese);
				if (result == null)
				{
					result = new StampaComparazione { Mese = mese };
					lista.Add(result);
				}
				result.ValoreAC += item.Valore;
				result.PostiAC += item.Posti;
				// Recomputed after every item so the value reflects the running month totals; a
				// month whose totals stay zero keeps PercentualeAC at bridator default.
				if (result.ValoreAC != 0 && result.PostiAC != 0) result.PercentualeAC = Math.Round((decimal)result.ValoreAC * 100 / result.PostiAC, 2);
			}

			foreach (var item in listadatiap)
			{
				int mese = item.Giorno.Month;
				result = lista.FirstOrDefault(x => x.Mese == mese);
				if (result == null)
				{
					result = new StampaComparazione { Mese = mese };
					lista.Add(result);
				}
				result.ValoreAP += item.Valore;
				result.PostiAP += item.Posti;
				// Example: if a month ends with ValoreAP 450 and PostiAP 600, PercentualeAP is 450
				// * 100 / 600 = 75.00. The decimal cast stops integer division from cutting the
				// result to a whole number.
				if (result.ValoreAP != 0 && result.PostiAP != 0) result.PercentualeAP = Math.Round((decimal)result.ValoreAP * 100 / result.PostiAP, 2);
			}

			// Months are added in the order they first appear, so the result is sorted before it
			// is returned.
			var risultato = new ObservableCollection<StampaComparazione>(lista.OrderBy(o => o.Mese));
			return risultato;
		}

		/// <summary>
		/// The report receives the daily rows as its single data source, wrapped as the only
		/// element of a List&lt;object&gt;.
		/// </summary>
		void StampaGraficoMensile(ObservableCollection<DatiGiornalieri> listadati, string tipooccupazione)
		{
			var lista = new List<object> { listadati };
			var parametri = new List<ParametriReport>();
			// FiltroReport starts at "01", so the preview opens on the first month.
			parametri.Add(new ParametriReport { Nome = "FiltroReport", Valore = "01" });
			parametri.Add(new ParametriReport { Nome = "Intestazione", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			parametri.Add(new ParametriReport { Nome = "Anno", Valore = AnnoCorrente.ToString() });
			parametri.Add(new ParametriReport { Nome = "TipoOccupazione", Valore = tipooccupazione });
			var report = new ElsatixRepo("StatisticheOccupazione", lista, "GraficoMensile.rdlc", parametri, true);

			// The twelve month names are paired with the values 1 to 12 in the same order. This
			// lets the user switch the displayed month inside the preview.
			var elencofiltroreport = new List<string> { "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre" };
			var elencofiltro = new List<object> { 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12 };
			report.MostraFiltri(elencofiltroreport, elencofiltro);

			report.ShowDialog();
		}

		void StampaGraficoAnnuale(ObservableCollection<DatiGiornalieri> listadati, string tipooccupazione)
		{
			var lista = new List<object> { listadati };
			var parametri = new List<ParametriReport>();
			parametri.Add(new ParametriReport { Nome = "Intestazione", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			parametri.Add(new ParametriReport { Nome = "Anno", Valore = AnnoCorrente.ToString() });
			parametri.Add(new ParametriReport { Nome = "TipoOccupazione", Valore = tipooccupazione });
			var report = new ElsatixRepo("StatisticheOccupazione", lista, "GraficoAnnuale.rdlc", parametri, true);

			report.ShowDialog();
		}

		void StampaGraficoComparazione(ObservableCollection<StampaComparazione> listadati, string tipooccupazione)
		{
			var lista = new List<object> { listadati };
			var parametri = new List<ParametriReport>();
			parametri.Add(new ParametriReport { Nome = "Intestazione", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			parametri.Add(new ParametriReport { Nome = "Anno", Valore = AnnoCorrente.ToString() });
			parametri.Add(new ParametriReport { Nome = "TipoOccupazione", Valore = tipooccupazione });
			var report = new ElsatixRepo("StatisticheOccupazione", lista, "GraficoComparazione.rdlc", parametri, true);

			report.ShowDialog();
		}

		/// <summary>
		/// Builds a bed-place grid with one record per month and one column per day. Columns are
		/// found by name through reflection: day 5 writes Valore05, Posti05 and Percentuale05.
		/// Monthly and yearly totals are computed as the rows are read.
		/// </summary>
		internal void StampaTabulatoPresenze()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			var listadatigiornalieri = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, false);
			// Capacity has to be filled in before the loop, because each day's Posti is used both
			// for the percentage and for counting open days.
			provider.CaricaPostiLetto(ref listadatigiornalieri, StrutturaFiltro.Id, AnnoCorrente, swEsclusioneChiuse);

			var listastampa = new ObservableCollection<StampaGiornaliera>();
			foreach (var item in listadatigiornalieri)
			{
				var giornostampa = listastampa.FirstOrDefault(x => x.Mese == item.Giorno.Month);
				if (giornostampa == null)
				{
					giornostampa = new StampaGiornaliera { Mese = item.Giorno.Month };
					listastampa.Add(giornostampa);
				}
				var nomeColonnaValore = "Valore" + item.Giorno.Day.ToString("00");
				// The current cell value is read back and the row is added to it, so several rows
				// for the same day add up in one cell.
				Int32 valore = Convert.ToInt16(giornostampa.GetType().GetProperty(nomeColonnaValore).GetValue(giornostampa, null));
				valore += item.Valore;
				giornostampa.GetType().GetProperty(nomeColonnaValore).SetValue(giornostampa, valore, null);
				giornostampa.TotaleValore += valore;
				var nomeColonnaPosti = "Posti" + item.Giorno.Day.ToString("00");
				Int32 posti = Convert.ToInt16(giornostampa.GetType().GetProperty(nomeColonnaPosti).GetValue(giornostampa, null));
				posti += item.Posti;
				giornostampa.GetType().GetProperty(nomeColonnaPosti).SetValue(giornostampa, posti, null);
				giornostampa.TotalePosti += posti;
				// A day counts as open only when its capacity is not zero. MediaValore divides by
				// open days, not by days in the month.
				if (posti != 0) giornostampa.GiorniApertura++;
				var nomeColonnaPercentuale = "Percentuale" + item.Giorno.Day.ToString("00");
				decimal percentuale = 0;
				// Example: valore 30 with posti 40 gives 30 * 100 / 40 = 75.00. If either value is
				// zero the percentage stays 0, so zero capacity never causes a division by zero.
				if (posti != 0 && valore != 0) percentuale = Math.Round((decimal)valore * 100 / posti, 2);
				giornostampa.GetType().GetProperty(nomeColonnaPercentuale).SetValue(giornostampa, percentuale, null);
				// Recomputed after every row so the monthly average and percentage always match
				// the running totals. Example: TotaleValore 600 over 20 open days gives
				// MediaValore 30.00.
				if (!giornostampa.GiorniApertura.IsNullOrZero()) giornostampa.MediaValore = Math.Round((decimal)giornostampa.TotaleValore / giornostampa.GiorniApertura, 2);
				if (giornostampa.TotalePosti != 0 && giornostampa.TotaleValore != 0) giornostampa.TotalePercentuale = Math.Round((decimal)giornostampa.TotaleValore * 100 / giornostampa.TotalePosti, 2);
			}
			listastampa = new ObservableCollection<StampaGiornaliera>(listastampa.OrderBy(o => o.Mese));
			// The yearly totals are summed from the monthly records and passed to the report as
			// preformatted strings.
			var totalevalore = listastampa.Select(x => x.TotaleValore).Sum();
			var totaleposti = listastampa.Select(x => x.TotalePosti).Sum();
			decimal percentuale2 = 0;
			if (totaleposti != 0 && totalevalore != 0) percentuale2 = Math.Round((decimal)totalevalore * 100 / totaleposti, 2);

			Mouse.OverrideCursor = Cursors.Arrow;

			var lista1 = new List<ParametriReport>();
			lista1.Add(new ParametriReport { Nome = "Intestazione1", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			// The "0000" format always prints the year with four digits.
			lista1.Add(new ParametriReport { Nome = "Intestazione2", Valore = "Statistica occupazione posti letto dell'anno " + AnnoCorrente.ToString("0000") });
			lista1.Add(new ParametriReport { Nome = "TotaleValore", Valore = totalevalore.ToString() });
			lista1.Add(new ParametriReport { Nome = "TotalePercentuale", Valore = percentuale2.ToString("##0.00") });
			var lista2 = new List<object>();
			lista2.Add(listastampa);

			ElsatixRepo anteprima = new ElsatixRepo("StatisticheOccupazione", lista2, "TabulatoPresenze.rdlc", lista1, true);
			anteprima.ShowDialog();
		}

		/// <summary>
		/// Same grid as StampaTabulatoPresenze, but it uses room data filtered by room type and the
		/// booking switches. A licence-specific branch picks a different layout.
		/// </summary>
		internal void StampaTabulatoCamere()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			var listadatigiornalieri = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, false, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);
			provider.CaricaCamere(ref listadatigiornalieri, StrutturaFiltro.Id, AnnoCorrente, TipologiaFiltro.Codice, swEsclusioneChiuse);

			var listastampa = new ObservableCollection<StampaGiornaliera>();
			foreach (var item in listadatigiornalieri)
			{
				var giornostampa = listastampa.FirstOrDefault(x => x.Mese == item.Giorno.Month);
				if (giornostampa == null)
				{
					giornostampa = new StampaGiornaliera { Mese = item.Giorno.Month };
					listastampa.Add(giornostampa);
				}
				var nomeColonnaValore = "Valore" + item.Giorno.Day.ToString("00");
				Int32 valore = Convert.ToInt16(giornostampa.GetType().GetProperty(nomeColonnaValore).GetValue(giornostampa, null));
				valore += item.Valore;
				giornostampa.GetType().GetProperty(nomeColonnaValore).SetValue(giornostampa, valore, null);
				giornostampa.TotaleValore += valore;
				var nomeColonnaPosti = "Posti" + item.Giorno.Day.ToString("00");
				Int32 posti = Convert.ToInt16(giornostampa.GetType().GetProperty(nomeColonnaPosti).GetValue(giornostampa, null));
				posti += item.Posti;
				giornostampa.GetType().GetProperty(nomeColonnaPosti).SetValue(giornostampa, posti, null);
				giornostampa.TotalePosti += posti;
				if (posti != 0) giornostampa.GiorniApertura++;
				var nomeColonnaPercentuale = "Percentuale" + item.Giorno.Day.ToString("00");
				decimal percentuale = 0;
				if (posti != 0 && valore != 0) percentuale = Math.Round((decimal)valore * 100 / posti, 2);
				giornostampa.GetType().GetProperty(nomeColonnaPercentuale).SetValue(giornostampa, percentuale, null);
				if (!giornostampa.GiorniApertura.IsNullOrZero()) giornostampa.MediaValore = Math.Round((decimal)giornostampa.TotaleValore / giornostampa.GiorniApertura, 2);
				if (giornostampa.TotalePosti != 0 && giornostampa.TotaleValore != 0) giornostampa.TotalePercentuale = Math.Round((decimal)giornostampa.TotaleValore * 100 / giornostampa.TotalePosti, 2);
			}

			listastampa = new ObservableCollection<StampaGiornaliera>(listastampa.OrderBy(o => o.Mese));
			var totalevalore = listastampa.Select(x => x.TotaleValore).Sum();
			var totaleposti = listastampa.Select(x => x.TotalePosti).Sum();
			decimal percentuale2 = 0;
			if (totaleposti != 0 && totalevalore != 0) percentuale2 = Math.Round((decimal)totalevalore * 100 / totaleposti, 2);

			Mouse.OverrideCursor = Cursors.Arrow;

			var listpp = new List<ParametriReport>();
			listpp.Add(new ParametriReport { Nome = "Intestazione1", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			listpp.Add(new ParametriReport { Nome = "Intestazione2", Valore = "Statistica occupazione camere dell'anno " + AnnoCorrente.ToString("0000") });
			// Listpp.Last() is the Intestazione2 entry just added, so the room-type description
			// goes on the end of the second heading line.
			if (!String.IsNullOrEmpty(TipologiaFiltro.Codice)) listpp.Last().Valore += " per la tipologia " + TipologiaFiltro.Descrizione;
			listpp.Add(new ParametriReport { Nome = "TotaleValore", Valore = totalevalore.ToString() });
			listpp.Add(new ParametriReport { Nome = "TotalePercentuale", Valore = percentuale2.ToString("##0.00") });
			var lista = new List<object>();
			lista.Add(listastampa);
			ElsatixRepo anteprima = null;

			// The licence check is made on the fixed code value and selects both the day-marker
			// rewrite below and the alternative report file.
			if (InfoGlobali.LicenzaUso == "792")
			{
				for (int i = 1; i <= 12; i++)
				{
					// First throws when a month has no rows, so this branch needs data for all
					// twelve months of the year.
					var mese = listastampa.First(x => x.Mese == i);
					for (int j = 1; j <= 31; j++)
					{
						decimal valore = 0;
						if (j <= DateTime.DaysInMonth(AnnoCorrente, i))
						{
							// In this layout the percentage columns no longer hold occupancy: they
							// carry a day marker, 1 for Saturday, 2 for Sunday, 0 for weekdays and
							// for day numbers past the month end, which the report uses for bridator
							// own rendering.
							if (new DateTime(AnnoCorrente, i, j).DayOfWeek == DayOfWeek.Saturday) valore = 1;
							if (new DateTime(AnnoCorrente, i, j).DayOfWeek == DayOfWeek.Sunday) valore = 2;
						}
						// Every column from 01 to 31 is written, so percentages computed in the
						// loop above are replaced for every day of every month.
						var nomeColonnaValore = "Percentuale" + j.ToString("00");
						mese.GetType().GetProperty(nomeColonnaValore).SetValue(mese, valore, null);
					}

				}
				anteprima = new ElsatixRepo("StatisticheOccupazione", lista, "TabulatoCamereRenbeRix.rdlc", listpp, true);
			}
			else
			{
				anteprima = new ElsatixRepo("StatisticheOccupazione", lista, "TabulatoCamere.rdlc", listpp, true);
			}
			anteprima.ShowDialog();

		}

		/// <summary>
		/// Room-type statistics come from the provider already shaped for the report, so no
		/// aggregation is done here and no totals are passed.
		/// </summary>
		internal void StampaTabulatoTipologie()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			var lista = provider.CaricaDatiTipologie(StrutturaFiltro.Id, AnnoCorrente, swEsclusioneChiuse, swEsclusioneOpzioni, swIncludiOverbooking, swEscludiNonAssegnate);

			Mouse.OverrideCursor = Cursors.Arrow;

			var listpp = new List<ParametriReport>();
			listpp.Add(new ParametriReport { Nome = "Intestazione1", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione });
			listpp.Add(new ParametriReport { Nome = "Intestazione2", Valore = "Statistica occupazione tipologie dell'anno " + AnnoCorrente.ToString("0000") });
			var lista1 = new List<object>();
			lista1.Add(lista);
			ElsatixRepo anteprima = new ElsatixRepo("StatisticheOccupazione", lista1, "TabulatoTipologie.rdlc", listpp, true);
			anteprima.ShowDialog();
		}
		#endregion


		/// <summary>
		/// Asks for confirmation first; only an explicit No stops it, and Yes is the default
		/// button.
		/// </summary>
		internal void Esporta()
		{
			if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

			// The cursor in use before the export is saved and put back at the end, rather than
			// being forced to Arrow as in the print paths.
			var cursore = Mouse.OverrideCursor;
			Mouse.OverrideCursor = Cursors.Wait;
			// Loads room occupancy for all room types with every booking switch off, so the export
			// ignores the filters chosen on screen except structure and year.
			var listadatigiornalieri = provider.CaricaDatiCamere(StrutturaFiltro.Id, AnnoCorrente, null, false, false, false, false);
			// The closed days are added to the loaded rows before the file is written; the loop
			// below then skips any day the provider reports as closed.
			provider.AggiungiChiuse(StrutturaFiltro.Id, AnnoCorrente, listadatigiornalieri);

			// The folder on the shared server is created if missing, so the first export does not
			// fail on a missing path.
			string percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\EsportazioneDisponibilita";
			if (!System.IO.Directory.Exists(percorso)) System.IO.Directory.CreateDirectory(percorso);
			// The file name is today's date with no extension; an existing file with that exact
			// name is deleted first.
			string nomefile = percorso + "\\" + DateTime.Today.ToString("dd-MM-yyyy");
			if (System.IO.File.Exists(nomefile)) System.IO.File.Delete(nomefile);
			var excel = new FunzioniExcel(nomefile, true);

			excel.CambiaFoglio(1);
			excel.ScriviCella(1, 1, "Data");
			excel.ScriviCella(1, 2, "Occ.");
			// Row 1 holds the headers. The counter moves on only when a row is written, so skipped
			// closed days leave no blank rows.
			int riga = 1;
			foreach (var item in listadatigiornalieri.OrderBy(o => o.Giorno))
			{
				if (!provider.GiornoChiuso(StrutturaFiltro.Id, item.Giorno))
				{
					riga++;
					excel.ScriviCella(riga, 1, item.Giorno);
					excel.ScriviCella(riga, 2, item.Valore);
				}
			}

			// The workbook is saved under the base name; the file opened afterwards is that name
			// with ".xlsx" added.
			excel.SaveAs(nomefile);
			excel.Close();
			Mouse.OverrideCursor = cursore;
			Varie.ProcessStart(nomefile + ".xlsx");
		}
	}
}
