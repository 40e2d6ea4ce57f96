/*
 * Builds and shows the production analysis reports for a hotel. The view binds to the filter
 * properties (period, structure, channel, account, report type and option switches), and Stampa
 * calls one report method based on the selected report code. Most report methods load charges or
 * ready-made rows from the injected provider and group them into print rows keyed by channel,
 * account, day, month or room. The provider then adds room and guest counts to those same rows,
 * package quotas are optionally subtracted, and totals and percentages are computed. Each method
 * ends by filling a list of named header parameters and opening a modal report window on an rdlc
 * layout. The constructor must run first, because it loads every lookup list the report methods
 * search and sets the default period and report type.
 */
using AnalisiProduzione.DataAccess;
using AnalisiProduzione.Model;
using Controlli;
using LibreriaHotel;
using LibreriaHotel.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Clifor = AnalisiProduzione.Model.Clifor;
using Reparti = AnalisiProduzione.Model.Reparti;
using Servizi = AnalisiProduzione.Model.Servizi;
using Strutturericettive = AnalisiProduzione.Model.Strutturericettive;
using Addebiti = AnalisiProduzione.Model.Addebiti;

namespace AnalisiProduzione.VVModel
{
	/// <summary>
	/// View model for the report screen. Every setter except DatiGeneraliHotel raises
	/// PropertyChanged with the property name written as a literal string, so renaming a property
	/// also means changing that string, or the bound control stops refreshing.
	/// </summary>
	public class AnalisiProduzioneVVM : INotifyPropertyChanged
	{
		public Stack<UserControl> ListaUC;
		/// <summary>
		/// Data access object received in the constructor. Every lookup list and every report query
		/// goes through it, and several of its methods (AggiornaComponenti, AggiornaCamere and
		/// their agency variants) receive the row lists built here and work on those same lists.
		/// </summary>
		AnalisiProduzioneProvider provider;

		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Read once in the constructor, and its setter raises no change notification. Its
		/// DataLavoro sets the default period.
		/// </summary>
		Obvitix datigeneralihotel;
		public Obvitix DatiGeneraliHotel
		{
			get { return datigeneralihotel; }
			set
			{
				datigeneralihotel = value;
			}
		}

		/// <summary>
		/// Inclusive start of the period. Stampa refuses to print when DataFinale is earlier than
		/// this value.
		/// </summary>
		DateTime datainiziale;
		public DateTime DataIniziale
		{
			get { return datainiziale; }
			set
			{
				datainiziale = value;
				OnPropertyChanged("DataIniziale");
			}
		}

		/// <summary>
		/// Inclusive end of the period. Reports that print a day count compute the difference plus
		/// one, so a start and end on the same day count as 1 day.
		/// </summary>
		DateTime datafinale;
		public DateTime DataFinale
		{
			get { return datafinale; }
			set
			{
				datafinale = value;
				OnPropertyChanged("DataFinale");
			}
		}

		/// <summary>
		/// Its Id is passed to every provider query and its Descrizione goes into the first header
		/// line of every report. The "TUTTE" entry added in the constructor carries Id 0.
		/// </summary>
		Strutturericettive strutturafiltro;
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

		ObservableCollection<Servizi> listaservizi;
		public ObservableCollection<Servizi> ListaServizi
		{
			get { return listaservizi; }
			set
			{
				listaservizi = value;
				OnPropertyChanged("ListaServizi");
			}
		}

		Servizi serviziofiltro;
		public Servizi ServizioFiltro
		{
			get { return serviziofiltro; }
			set
			{
				serviziofiltro = value;
				OnPropertyChanged("ServizioFiltro");
			}
		}

		ObservableCollection<Reparti> listareparti;
		public ObservableCollection<Reparti> ListaReparti
		{
			get { return listareparti; }
			set
			{
				listareparti = value;
				OnPropertyChanged("ListaReparti");
			}
		}

		/// <summary>
		/// Loaded with the "C" argument. The channel-grouped reports look channel descriptions up
		/// here and compute one set of percentages per entry.
		/// </summary>
		ObservableCollection<Canali> listacanali;
		public ObservableCollection<Canali> ListaCanali
		{
			get { return listacanali; }
			set
			{
				listacanali = value;
				OnPropertyChanged("ListaCanali");
			}
		}

		/// <summary>
		/// Loaded with the "M" argument and holds the same Canali type as ListaCanali. Only the AM
		/// graphic report groups by these entries.
		/// </summary>
		ObservableCollection<Canali> listamercati;
		public ObservableCollection<Canali> ListaMercati
		{
			get { return listamercati; }
			set
			{
				listamercati = value;
				OnPropertyChanged("ListaMercati");
			}
		}

		/// <summary>
		/// Read by the TC top account report, the top clients report and the occupancy report. The
		/// AS graphic report overwrites it with the first channel before opening the channel
		/// selection window.
		/// </summary>
		Canali canalefiltro;
		public Canali CanaleFiltro
		{
			get { return canalefiltro; }
			set
			{
				canalefiltro = value;
				OnPropertyChanged("CanaleFiltro");
			}
		}

		ObservableCollection<Gruppimerce> listagruppimerce;
		public ObservableCollection<Gruppimerce> ListaGruppiMerce
		{
			get { return listagruppimerce; }
			set
			{
				listagruppimerce = value;
				OnPropertyChanged("ListaGruppiMerce");
			}
		}

		ObservableCollection<Tabelle> listatipistampa;
		public ObservableCollection<Tabelle> ListaTipiStampa
		{
			get { return listatipistampa; }
			set
			{
				listatipistampa = value;
				OnPropertyChanged("ListaTipiStampa");
			}
		}

		/// <summary>
		/// Its Codice selects the report method in Stampa. StampaTopAccount and
		/// StampaAnalisiProduzioneGrafica read it again to choose between variants.
		/// </summary>
		Tabelle tipostampa;
		public Tabelle TipoStampa
		{
			get { return tipostampa; }
			set
			{
				tipostampa = value;
				OnPropertyChanged("TipoStampa");

				// The agency selector is shown for the three report codes whose methods read
				// CliforFiltro: agency, age/weekday and occupancy. The `|` operator evaluates
				// every comparison but gives the same result as `||` here. A null value hides both
				// selectors.
				if (tipostampa != null && (tipostampa.Codice == "S" | tipostampa.Codice == "EG" | tipostampa.Codice == "O"))
					VisibilitaAgenzia = Visibility.Visible;
				else
					VisibilitaAgenzia = Visibility.Collapsed;

				// The channel selector is shown for the top-account-per-channel and occupancy
				// reports. The top clients report (TA) also reads CanaleFiltro while this selector
				// is collapsed, so a channel chosen earlier under another report still applies to
				// it.
				if (tipostampa != null && (tipostampa.Codice == "TC" | tipostampa.Codice == "O"))
					VisibilitaCanale = Visibility.Visible;
				else
					VisibilitaCanale = Visibility.Collapsed;
			}
		}

		/// <summary>
		/// In the two channel-grouped production reports, when this is true the rows inside each
		/// channel are sorted by revenue, highest first. When it is false they are sorted by
		/// account description.
		/// </summary>
		bool swordinefatturato;
		public bool swOrdineFatturato
		{
			get { return swordinefatturato; }
			set
			{
				swordinefatturato = value;
				OnPropertyChanged("swOrdineFatturato");
			}
		}

		//La list box per i clifor
		ObservableCollection<Clifor> listaclifor;
		public ObservableCollection<Clifor> ListaClifor
		{
			get { return listaclifor; }
			set
			{
				listaclifor = value;
				OnPropertyChanged("ListaClifor");
			}
		}

		Clifor cliforfiltro;
		public Clifor CliforFiltro
		{
			get { return cliforfiltro; }
			set
			{
				cliforfiltro = value;
				OnPropertyChanged("CliforFiltro");
			}
		}

		/// <summary>
		/// Starts collapsed. The constructor then recomputes it when it assigns the first report
		/// type.
		/// </summary>
		Visibility visibilitaagenzia = Visibility.Collapsed;
		public Visibility VisibilitaAgenzia
		{
			get { return visibilitaagenzia; }
			set
			{
				visibilitaagenzia = value;
				OnPropertyChanged("VisibilitaAgenzia");
			}
		}

		Visibility visibilitacanale;
		public Visibility VisibilitaCanale
		{
			get { return visibilitacanale; }
			set
			{
				visibilitacanale = value;
				OnPropertyChanged("VisibilitaCanale");
			}
		}

		/// <summary>
		/// Only StampaRevpar reads this switch, and it sends it to the layout as "S" or "N".
		/// </summary>
		bool swnascondiricavo;
		public bool swNascondiRicavo
		{
			get { return swnascondiricavo; }
			set
			{
				swnascondiricavo = value;
				OnPropertyChanged("swNascondiRicavo");
			}
		}

		/// <summary>
		/// When true, each report that has a quota block subtracts, for every package stay, the
		/// four department quotas multiplied by the guests from the package revenue.
		/// </summary>
		bool swscorporoquote;
		public bool swScorporoQuote
		{
			get { return swscorporoquote; }
			set
			{
				swscorporoquote = value;
				OnPropertyChanged("swScorporoQuote");
			}
		}

		/// <summary>
		/// Passed as-is to each provider loader that accepts a commission switch. No calculation in
		/// this class reads it.
		/// </summary>
		bool swscorporocommissioni;
		public bool swScorporoCommissioni
		{
			get { return swscorporocommissioni; }
			set
			{
				swscorporocommissioni = value;
				OnPropertyChanged("swScorporoCommissioni");
			}
		}

		/// <summary>
		/// Loads the lookup lists and sets the defaults. The report methods search these lists
		/// without null checks, so they assume the constructor has completed.
		/// </summary>
		public AnalisiProduzioneVVM(AnalisiProduzioneProvider provider)
		{
			this.provider = provider;

			DatiGeneraliHotel = VarieHotel.GetObviTix();
			DataIniziale = DatiGeneraliHotel.DataLavoro.AddMonths(-1);
			DataIniziale = new DateTime(DataIniziale.Year, DataIniziale.Month, 1);
			DataFinale = DataIniziale.AddMonths(1).AddDays(-1);

			ListaStrutture = this.provider.CaricaStrutture();
			// "TUTTE" (Id 0) is added only when there is more than one structure, and it goes at
			// the end. The default filter therefore stays the first loaded structure. If the
			// provider returns no structures, indexing element 0 throws.
			if (ListaStrutture.Count() > 1) ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
			StrutturaFiltro = ListaStrutture[0];

			ListaReparti = this.provider.CaricaReparti();
			// A blank department is inserted at position 0 with default values for its other
			// fields.
			ListaReparti.Insert(0, new Reparti() { Descrizione = "" });

			ListaServizi = this.provider.CaricaServizi();

			ListaCanali = this.provider.CaricaCanali("C");
			ListaMercati = this.provider.CaricaCanali("M");

			ListaGruppiMerce = this.provider.CaricaGruppiMerce();

			// These codes must match the cases in Stampa and the string tests in the TipoStampa
			// setter, StampaTopAccount and StampaAnalisiProduzioneGrafica. Adding a code here
			// without a case in Stampa makes printing do nothing.
			ListaTipiStampa = new ObservableCollection<Tabelle>();
			ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "ANALISI PRODUZIONE" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "R", Descrizione = "REVPAR" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "C", Descrizione = "CAMERA (ANALISI PER)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "T", Descrizione = "TOP ACCOUNT" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "TC", Descrizione = "TOP ACCOUNT PER CANALE" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "TA", Descrizione = "TOP ACCOUNT PER CLIENTE" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "S", Descrizione = "ANALISI AGENZIA" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "EG", Descrizione = "ANALISI ETA'/GIORNO SETTIMANA" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "I", Descrizione = "TIPOLOGIA (ANALISI PER)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "G", Descrizione = "GIORNALIERA (ANALISI PRODUZIONE)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "O", Descrizione = "OCCUPAZIONE (ANALISI PER)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "AG", Descrizione = "ANALISI PRODUZIONE (grafico)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "AS", Descrizione = "ANALISI PRODUZIONE PER CANALE (grafico)" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "AM", Descrizione = "ANALISI PRODUZIONE SEGMENTI DI MERCATO (grafico)" });
			// Assigned through the property, not the field, so that the setter computes both
			// visibility properties for the initial code "A". Both end up collapsed.
			TipoStampa = ListaTipiStampa[0];

			ListaClifor = this.provider.CaricaClifor();

			if (DateTime.Today == new DateTime(2016, 9, 23) && InfoGlobali.LicenzaUso == "9999") //Sta facendo il conteggio dell'analisi produzione di luglio
			{
				tipostampa = ListaTipiStampa.First(x => x.Codice == "G");
				DataIniziale = new DateTime(2016, 7, 1);
				DataFinale = new DateTime(2016, 7, 2);
				swScorporoQuote = true;
			}
		}

		/// <summary>
		/// Raises PropertyChanged only when at least one handler is attached. A property changed
		/// before the view subscribes notifies nobody.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
			{
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}

		/// <summary>
		/// Entry point for printing. It validates the period, then calls the report method for the
		/// selected code. A code with no case falls through the switch and nothing is printed.
		/// </summary>
		internal void Stampa()
		{
			// The check runs before the wait cursor is set or any query is made, so an invalid
			// period only shows the message.
			if (DataFinale < DataIniziale || datainiziale.IsNullOrZero())
			{
				MessageBox.Show("Impostare correttamente il periodo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}

			// Throws if TipoStampa is null. The constructor always sets it, so this can only
			// happen if the binding clears it.
			switch (TipoStampa.Codice)
			{
				case "A":
					StampaAnalisiProduzione();
					break;
				case "R":
					StampaRevpar();
					break;
				case "C":
					StampaAnalisiCamere();
					break;
				// Both top account codes use one method, which reads the code again to decide
				// whether to filter by CanaleFiltro.
				case "T":
				case "TC":
					StampaTopAccount();
					break;
				case "TA":
					StampaClientiTop();
					break;
				case "S":
					StampaAgenzia();
					break;
				case "EG":
					StampaEtaGiorno();
					break;
				case "I":
					StampaAnalisiTipologia();
					break;
				case "O":
					StampaAnalisiOccupazione();
					break;
				case "G":
					StampaAnalisiGiornaliera();
					break;
				// The three graphic codes use one method, which rereads the code to group by
				// market or channel and to choose between the chart and the channel selection
				// window.
				case "AG":
				case "AS":
				case "AM":
					StampaAnalisiProduzioneGrafica();
					break;
			}
		}

		/// <summary>
		/// Production by channel and account. Charges are summed into one row per channel and
		/// account. The provider adds room and guest figures to the rows. The optional package
		/// quota is subtracted. Then the totals, the absolute and per-channel percentages and the
		/// sort order are computed before the report opens.
		/// </summary>
		internal void StampaAnalisiProduzione()
		{
			// The wait cursor is restored only at the end of the calculation, so an exception
			// thrown in between leaves it set.
			Mouse.OverrideCursor = Cursors.Wait;

			ObservableCollection<Addebiti> Addebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, swordinativo: true, swscorporaripartizioni: false, swscorporacommissioni: swScorporoCommissioni);
			ObservableCollection<StampaCanale> ListaStampa = new ObservableCollection<StampaCanale>();

			foreach (Addebiti item in Addebiti)
			{
				// A charge with no channel (null CanaleAddebito) is grouped under channel 0, which
				// the percentage step handles on its own.
				int idcanale = 0;
				if (item.CanaleAddebito != null) idcanale = item.CanaleAddebito.Value;
				// Each charge is looked up among the rows built so far, so each channel and
				// account pair gets exactly one row, and each lookup scans the whole list.
				StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == item.IdClifor);
				if (stampacanale == null)
				{
					stampacanale = new StampaCanale();
					stampacanale.IdCanale = idcanale;
					if (idcanale != 0)
					{
						Canali canale = ListaCanali.FirstOrDefault(x => x.Id == idcanale);
						if (canale != null)
							stampacanale.DescrizioneCanale = canale.Descrizione;
						else
							idcanale = 0; //Se il canale non è più disponibile lo metto su "zero"
					}

					stampacanale.IdSoggetto = item.IdClifor;
					// Account 0 means the charge has no account, so no description lookup is made
					// and the row keeps bridator empty code and name.
					if (stampacanale.IdSoggetto != 0)
					{
						int codice;
						string descrizione;
						provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
						stampacanale.CodiceSoggetto = codice;
						stampacanale.DescrizioneSoggetto = descrizione;
					}

					ListaStampa.Add(stampacanale);
				}

				// Net amount of one charge. Example: Valore 100, Sconto 10, Quantita 3 gives (100
				// - 10) × 3 = 270, which is added to the row's Prodotto.
				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				stampacanale.Prodotto += totalerecord;
			}

			// These calls run after all charges are grouped, and they receive the row list itself
			// together with the "C" argument. Rows created later by the quota block are not passed
			// to them.
			provider.AggiornaComponenti(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "C");
			provider.AggiornaCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "C");

			// Quota split: for each package stay the department quotas are removed from the
			// package revenue of the matching row.
			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				// Each report passes its own mode number as the last argument. This report uses
				// the same number as the daily report.
				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 1);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					// A package that is not in ListaServizi, or that has no quotas, is skipped,
					// and its revenue stays whole.
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;
					// Picks the most recent quota that is already in effect on the stay date.
					// Example: quotas in effect from months 1 and 6 and a stay in month 8 select
					// the month 6 quota. A stay before month 1 finds none and is skipped by the
					// next line.
					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					// Index 0 holds the sum and indexes 1 to 4 hold one department each. Example:
					// quotas 10, 5, 0, 0 for 2 guests give {30, 20, 10, 0, 0}.
					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					// A stay whose quotas add up to zero changes nothing and creates no row.
					if (vettoripartizione[0] == 0) continue;

					// Matched on channel and account like the charge rows. The `&` operator
					// evaluates both sides but gives the same result as `&&`.
					StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == item.IdCanale & x.IdSoggetto == item.IdSoggetto);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = item.IdCanale;
						// Unlike the charge loop, First is used here, so the stay's channel must
						// be present in ListaCanali or this line throws.
						if (item.IdCanale != 0) stampacanale.DescrizioneCanale = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;

						stampacanale.IdSoggetto = item.IdSoggetto;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampa.Add(stampacanale);
					}

					// A row created just above for a pair with no charges keeps only this negative
					// amount.
					stampacanale.Prodotto -= vettoripartizione[0];
				}
			}

			// The totals are taken after the quota split, so the percentages describe net package
			// revenue.
			decimal totaleprodotto = ListaStampa.Select(x => x.Prodotto).Sum();
			decimal totalecamere = ListaStampa.Select(x => x.Camere).Sum();
			decimal totalepresenze = ListaStampa.Select(x => x.Presenze).Sum();

			// Channel 0 covers charges with no channel. It is not in ListaCanali, so it is handled
			// here on bridator own before the loop over known channels.
			AggiornaPercentuali(ListaStampa, 0, totaleprodotto, totalecamere, totalepresenze, 0);
			// One percentage pass per known channel. Each pass touches only rows whose IdCanale
			// equals that channel's Id.
			foreach (Canali canale in ListaCanali)
				AggiornaPercentuali(ListaStampa, canale.Id, totaleprodotto, totalecamere, totalepresenze, 0);

			// The rows are first sorted by channel id, so each channel's rows stay together in the
			// report.
			if (swOrdineFatturato) //Ordino per importo fatturato
				ListaStampa = new ObservableCollection<StampaCanale>(ListaStampa.OrderBy(o1 => o1.IdCanale).ThenByDescending(o2 => o2.Prodotto));
			else //Ordino per ragione sociale
				ListaStampa = new ObservableCollection<StampaCanale>(ListaStampa.OrderBy(o1 => o1.IdCanale).ThenBy(o2 => o2.DescrizioneSoggetto));

			Mouse.OverrideCursor = Cursors.Arrow;

			// Named parameters read by the layout. The totals are passed as strings formatted with
			// the current culture.
			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Analisi produzione arrangiamenti dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleProdotto";
			Parametro.Valore = totaleprodotto.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleCamere";
			Parametro.Valore = totalecamere.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotalePresenze";
			Parametro.Valore = totalepresenze.ToString();
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(ListaStampa);
			// Opens the report window modally, so the method returns only after the user closes
			// it.
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiProduzione.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Same calculation as StampaAnalisiProduzione for the three graphic codes. AM groups the
		/// charges by market segment using ListaMercati and the "M" argument. AG and AS group by
		/// channel using ListaCanali and "C". The result goes either to a chart layout or to a
		/// window where a channel is chosen.
		/// </summary>
		internal void StampaAnalisiProduzioneGrafica()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			ObservableCollection<Addebiti> Addebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, swordinativo: true, swscorporaripartizioni: false, swscorporacommissioni: swScorporoCommissioni);
			ObservableCollection<StampaCanale> ListaStampa = new ObservableCollection<StampaCanale>();

			// Both branches build the same StampaCanale rows, so in the market variant IdCanale
			// and DescrizioneCanale hold the market id and description.
			if (TipoStampa.Codice != "AM")
			{
				foreach (Addebiti item in Addebiti)
				{
					int idcanale = 0;
					if (item.CanaleAddebito != null) idcanale = item.CanaleAddebito.Value;
					StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == item.IdClifor);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = idcanale;
						if (idcanale != 0)
						{
							Canali canale = ListaCanali.FirstOrDefault(x => x.Id == idcanale);
							if (canale != null)
								stampacanale.DescrizioneCanale = canale.Descrizione;
							else
								idcanale = 0; //Se il canale non è più disponibile lo metto su "zero"
						}

						stampacanale.IdSoggetto = item.IdClifor;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampa.Add(stampacanale);
					}

					decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

					stampacanale.Prodotto += totalerecord;
				}

				provider.AggiornaComponenti(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "C");
				provider.AggiornaCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "C");
			}
			else
			{
				foreach (Addebiti item in Addebiti)
				{
					int idmercato = 0;
					// A charge with no market (null MercatoAddebito) is grouped under id 0, like
					// charges with no channel in the other branch.
					if (item.MercatoAddebito != null) idmercato = item.MercatoAddebito.Value;
					StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == idmercato && x.IdSoggetto == item.IdClifor);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = idmercato;
						if (idmercato != 0)
						{
							Canali canale = ListaMercati.FirstOrDefault(x => x.Id == idmercato);
							if (canale != null)
								stampacanale.DescrizioneCanale = canale.Descrizione;
							else
								idmercato = 0; //Se il mercato non è più disponibile lo metto su "zero"
						}

						stampacanale.IdSoggetto = item.IdClifor;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampa.Add(stampacanale);
					}

					decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

					stampacanale.Prodotto += totalerecord;
				}

				// The "M" argument is passed together with rows keyed by market id.
				provider.AggiornaComponenti(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "M");
				provider.AggiornaCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "M");
			}


			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 1);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// The package split is always matched on item.IdCanale, in the market-segment
					// variant too. Bridator channel description is also taken from ListaCanali.
					StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == item.IdCanale & x.IdSoggetto == item.IdSoggetto);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = item.IdCanale;
						if (item.IdCanale != 0) stampacanale.DescrizioneCanale = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;

						stampacanale.IdSoggetto = item.IdSoggetto;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampa.Add(stampacanale);
					}

					stampacanale.Prodotto -= vettoripartizione[0];
				}
			}

			// The totals are taken after the grouping and the quota split, over every row whatever
			// its channel or market.
			decimal totaleprodotto = ListaStampa.Select(x => x.Prodotto).Sum();
			decimal totalecamere = ListaStampa.Select(x => x.Camere).Sum();
			decimal totalepresenze = ListaStampa.Select(x => x.Presenze).Sum();


			AggiornaPercentuali(ListaStampa, 0, totaleprodotto, totalecamere, totalepresenze, 0);
			// The percentage passes follow the same list used for grouping, so the per-row
			// relative shares are computed within each market for AM and within each channel
			// otherwise.
			if (TipoStampa.Codice != "AM")
			{
				foreach (Canali canale in ListaCanali)
					AggiornaPercentuali(ListaStampa, canale.Id, totaleprodotto, totalecamere, totalepresenze, 0);
			}
			else
			{
				foreach (Canali canale in ListaMercati)
					AggiornaPercentuali(ListaStampa, canale.Id, totaleprodotto, totalecamere, totalepresenze, 0);
			}

			if (swOrdineFatturato) //Ordino per importo fatturato
				ListaStampa = new ObservableCollection<StampaCanale>(ListaStampa.OrderBy(o1 => o1.IdCanale).ThenByDescending(o2 => o2.Prodotto));
			else //Ordino per ragione sociale
				ListaStampa = new ObservableCollection<StampaCanale>(ListaStampa.OrderBy(o1 => o1.IdCanale).ThenBy(o2 => o2.DescrizioneSoggetto));

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			// The second header line names the grouping and adds "con scorporo quote" only when
			// the quota split is on.
			if (TipoStampa.Codice != "AM")
				Parametro.Valore = "Analisi produzione arrangiamenti per canale" + (swScorporoQuote ? " con scorporo quote" : "") + " dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			else
				Parametro.Valore = "Analisi produzione arrangiamenti per segmento di mercato" + (swScorporoQuote ? " con scorporo quote" : "") + " dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleProdotto";
			Parametro.Valore = totaleprodotto.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleCamere";
			Parametro.Valore = totalecamere.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotalePresenze";
			Parametro.Valore = totalepresenze.ToString();
			Lista.Add(Parametro);

			// AG and AM open the chart layout directly. AS, the only other code that reaches this
			// method, goes to the channel selection window instead.
			if (TipoStampa.Codice == "AG" || TipoStampa.Codice == "AM") //Stimpa grafica
			{
				List<object> ListaOggetti = new List<object>();
				ListaOggetti.Add(ListaStampa);
				ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiProduzioneGrafica.rdlc", Lista, true);
				dw.ShowDialog();
			}
			else //Stampa per canale
			{
				// Preselects the first channel for the window, or null if no channels were loaded.
				// Being a bound property, this also changes the filter shown on the main view.
				CanaleFiltro = ListaCanali.FirstOrDefault();

				// The window receives this view model, the computed rows and the header
				// parameters. What it prints from them is decided there.
				WPFSelezioneCanale w = new WPFSelezioneCanale(this, ListaStampa, Lista);
				w.ShowDialog();
			}
		}

		/// <summary>
		/// Fills the percentage fields of the rows of one channel. Absolute percentages are shares
		/// of the grand totals passed in; relative ones are shares of the sum over the rows of that
		/// channel. Example: a row with Prodotto 250, a channel sum of 1000 and a grand total of
		/// 5000 gets 5.00 absolute and 25.00 relative. Each percentage is rounded to 2 decimals and
		/// is left unchanged when bridator divisor is zero.
		/// </summary>
		private void AggiornaPercentuali(ObservableCollection<StampaCanale> listastampa, int idcanale, decimal totaleprodotto, decimal totalecamere, decimal totalepresenze, decimal totaleextras)
		{
			// Each channel sum is its own pass over the full list and is computed once before the
			// loop, so every row is divided by the same channel totals.
			decimal totaleprodottobycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Prodotto).Sum();
			decimal totalecamerebycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Camere).Sum();
			decimal totalepresenzebycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Presenze).Sum();

			foreach (StampaCanale item in listastampa.Where(x => x.IdCanale == idcanale))
			{
				if (totaleprodotto != 0) item.ProdottoPercentuale = Math.Round(item.Prodotto * 100 / totaleprodotto, 2);
				if (totaleprodottobycanale != 0) item.ProdottoPercentualeRelativa = Math.Round(item.Prodotto * 100 / totaleprodottobycanale, 2);

				if (totalecamere != 0) item.CamerePercentuale = Math.Round(item.Camere * 100 / totalecamere, 2);
				if (totalecamerebycanale != 0) item.CamerePercentualeRelativa = Math.Round(item.Camere * 100 / totalecamerebycanale, 2);

				if (totalepresenze != 0) item.PresenzePercentuale = Math.Round(item.Presenze * 100 / totalepresenze, 2);
				// The relative guest share tests its divisor with IsNullOrZero, while the other
				// percentages compare with 0.
				if (!totalepresenzebycanale.IsNullOrZero()) item.PresenzePercentualeRelativa = Math.Round(item.Presenze * 100 / totalepresenzebycanale, 2);

				// Extras get only an absolute share. The channel-grouped production reports pass 0
				// for totaleextras, so there ExtrasPercentuale stays at its default.
				if (totaleextras != 0) item.ExtrasPercentuale = Math.Round(item.Extras * 100 / totaleextras, 2);
			}
		}

		/// <summary>
		/// Daily version of the percentage update. It also sets Totale as room revenue plus
		/// services, and works bridator percentages against the combined grand total and the combined
		/// channel total.
		/// </summary>
		private void AggiornaPercentuali(ObservableCollection<StampaGiornaliera> listastampa, int idcanale, decimal totaleprodotto, decimal totalecamere, decimal totalepresenze, decimal totaleextras)
		{
			// The channel sums cover every day of that channel, so each daily row's relative share
			// is its part of the channel's whole period, not of that day.
			decimal totaleprodottobycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Prodotto).Sum();
			decimal totaleextrasbycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.ProdottoServizi).Sum();
			decimal totalecamerebycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Camere).Sum();
			decimal totalepresenzebycanale = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Presenze).Sum();
			// Channel total of room revenue plus services, used as the divisor for
			// TotalePercentualeRelativa.
			decimal totalebycanale = totaleprodottobycanale + totaleextrasbycanale;
			foreach (StampaGiornaliera item in listastampa.Where(x => x.IdCanale == idcanale))
			{
				// Totale is rebuilt on every call, so this must run after every change to Prodotto
				// and ProdottoServizi, the quota split included.
				item.Totale = item.Prodotto + item.ProdottoServizi;

				if (totaleprodotto != 0) item.ProdottoPercentuale = Math.Round(item.Prodotto * 100 / totaleprodotto, 2);
				if (totaleprodottobycanale != 0) item.ProdottoPercentualeRelativa = Math.Round(item.Prodotto * 100 / totaleprodottobycanale, 2);

				if (totalecamere != 0) item.CamerePercentuale = Math.Round(item.Camere * 100 / totalecamere, 2);
				if (totalecamerebycanale != 0) item.CamerePercentualeRelativa = Math.Round(item.Camere * 100 / totalecamerebycanale, 2);

				if (totalepresenze != 0) item.PresenzePercentuale = Math.Round(item.Presenze * 100 / totalepresenze, 2);
				if (!totalepresenzebycanale.IsNullOrZero()) item.PresenzePercentualeRelativa = Math.Round(item.Presenze * 100 / totalepresenzebycanale, 2);

				if (totaleextras != 0) item.ProdottoServiziPercentuale = Math.Round(item.ProdottoServizi * 100 / totaleextras, 2);
				if (totaleextrasbycanale != 0) item.ProdottoServiziPercentualeRelativa = Math.Round(item.ProdottoServizi * 100 / totaleextrasbycanale, 2);

				// Example: Prodotto 300 and ProdottoServizi 100 give Totale 400. With grand totals
				// of 1500 and 500, the share is 400 × 100 / 2000 = 20.00.
				if (totaleprodotto + totaleextras != 0) item.TotalePercentuale = Math.Round(item.Totale * 100 / (totaleprodotto + totaleextras), 2);
				if (totalebycanale != 0) item.TotalePercentualeRelativa = Math.Round(item.Totale * 100 / totalebycanale, 2);
			}
		}

		/// <summary>
		/// Daily revenue figures. The provider returns ready-made day rows, and the optional quota
		/// split subtracts each stay's quotas from the revenue of the day the stay falls on.
		/// </summary>
		private void StampaRevpar()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			// The commission switch goes to the provider. No other filter of this view except
			// structure and period is applied.
			ObservableCollection<StampaRevpar> StampaRevpar = provider.CaricaDatiRevpar(StrutturaFiltro.Id, DataIniziale, DataFinale, swScorporoCommissioni);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 2);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// Matched on the day alone, because rows here are per day and not per channel
					// or account.
					StampaRevpar StampaRevpartrovato = StampaRevpar.FirstOrDefault(x => x.Giorno == item.Data);
					if (StampaRevpartrovato == null)
					{
						// A day with no row from the provider gets a new row that carries only the
						// negative quota amount.
						StampaRevpartrovato = new StampaRevpar();
						StampaRevpartrovato.Giorno = item.Data;
						StampaRevpar.Add(StampaRevpartrovato);
					}
					StampaRevpartrovato.RicavoTotale -= vettoripartizione[0];
				}
			}

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Analisi produzione arrangiamenti dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "NascondiRicavo";
			// Tells the layout whether to hide revenue: "S" when swNascondiRicavo is on, "N"
			// otherwise.
			Parametro.Valore = swNascondiRicavo ? "S" : "N";
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(StampaRevpar);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "Revpar.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Occupancy and revenue per room. The provider builds the rows, and the optional quota
		/// split moves each stay's quotas from package revenue to service revenue of the room row.
		/// </summary>
		private void StampaAnalisiCamere()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			ObservableCollection<StampaCamere> StampaCamere = provider.CaricaDatiAnalisiCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, swScorporoCommissioni);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 3);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// The stay's IdSoggetto is matched against the row's IdRisorsa, so for this
					// mode it identifies the room resource.
					StampaCamere stampacamere = StampaCamere.FirstOrDefault(x => x.IdRisorsa == item.IdSoggetto);
					if (stampacamere == null)
					{
						stampacamere = new StampaCamere();
						stampacamere.IdRisorsa = item.IdSoggetto;
						StampaCamere.Add(stampacamere);
					}
					// The same amount is added here and subtracted on the next line, so the room's
					// combined revenue is unchanged. Example: a quota of 60 moves 60 from
					// RicavoArrangiamenti to RicavoServizi.
					stampacamere.RicavoServizi += vettoripartizione[0];
					stampacamere.RicavoArrangiamenti -= vettoripartizione[0];
				}
			}

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			// Inclusive day count. Example: a start on day 1 and an end on day 30 of the same
			// month give 29 + 1 = 30.
			int giorni = DataFinale.Subtract(DataIniziale).Days + 1;
			Parametro.Valore = "Statistica occupazione per camera dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString() + " (gg." + giorni.ToString() + ")";
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(StampaCamere);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiCamere.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Same as StampaAnalisiCamere but with the typology loader, mode 6 and the typology
		/// layout. Rows are again StampaCamere matched by IdRisorsa.
		/// </summary>
		private void StampaAnalisiTipologia()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			ObservableCollection<StampaCamere> StampaCamere = provider.CaricaDatiAnalisiTipologia(StrutturaFiltro.Id, DataIniziale, DataFinale, swScorporoCommissioni);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 6);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// As in the rooms report, the stay's IdSoggetto is compared with IdRisorsa, so
					// here it must carry the key of the typology row.
					StampaCamere stampacamere = StampaCamere.FirstOrDefault(x => x.IdRisorsa == item.IdSoggetto);
					if (stampacamere == null)
					{
						stampacamere = new StampaCamere();
						stampacamere.IdRisorsa = item.IdSoggetto;
						StampaCamere.Add(stampacamere);
					}
					// The quota moves between the two revenue fields without changing their sum.
					stampacamere.RicavoServizi += vettoripartizione[0];
					stampacamere.RicavoArrangiamenti -= vettoripartizione[0];
				}
			}

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			int giorni = DataFinale.Subtract(DataIniziale).Days + 1;
			Parametro.Valore = "Statistica occupazione per tipologia dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString() + " (gg." + giorni.ToString() + ")";
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(StampaCamere);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiTipologie.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Top accounts with a comparison against the previous year. The current and previous
		/// periods are each built into their own row list the same way, then the previous-year
		/// values are copied into the matching current rows and the list is sorted by current
		/// revenue.
		/// </summary>
		internal void StampaTopAccount()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			//Leggo i parametri per il filtro sul canale solo per il codice TC
			bool swscorporacanale = TipoStampa.Codice == "TC" && CanaleFiltro != null ? true : false;
			int? idcanalefiltro = null;
			if (TipoStampa.Codice == "TC" && CanaleFiltro != null) idcanalefiltro = CanaleFiltro.Id;

			ObservableCollection<Addebiti> Addebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, swscorporacanale, true, idcanalefiltro, swScorporoCommissioni);
			ObservableCollection<StampaCanale> ListaStampa = new ObservableCollection<StampaCanale>();

			foreach (Addebiti item in Addebiti)
			{
				int idcanale = 0;
				// idcanale stays 0 here, so rows are keyed on the account alone and the channel
				// branch below does not run.
				StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == item.IdClifor);
				if (stampacanale == null)
				{
					stampacanale = new StampaCanale();
					stampacanale.IdCanale = idcanale;
					if (idcanale != 0)
					{
						Canali canale = ListaCanali.FirstOrDefault(x => x.Id == idcanale);
						if (canale != null)
							stampacanale.DescrizioneCanale = canale.Descrizione;
						else
							idcanale = 0; //Se il canale non è più disponibile lo metto su "zero"
					}

					stampacanale.IdSoggetto = item.IdClifor;
					if (stampacanale.IdSoggetto != 0)
					{
						int codice;
						string descrizione;
						provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
						stampacanale.CodiceSoggetto = codice;
						stampacanale.DescrizioneSoggetto = descrizione;
					}

					ListaStampa.Add(stampacanale);
				}

				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				// Package charges and charges from departments marked swRicavoMedioSoggiorno count
				// as Prodotto. Every other charge counts as Extras. Throws if Servizio or Reparto
				// is null.
				if (item.Servizio.htlTipoServizio == "A" || item.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
					stampacanale.Prodotto += totalerecord;
				else
					stampacanale.Extras += totalerecord;
			}

			// An empty mode string and the optional channel filter are passed. Unlike the
			// production reports, the same channel filter reaches these calls.
			provider.AggiornaComponenti(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "", idcanalefiltro);
			provider.AggiornaCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, "", idcanalefiltro);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 4, idcanalefiltro);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// Matched on the account alone, which agrees with the charge rows being keyed
					// on the account.
					StampaCanale stampacanale = ListaStampa.FirstOrDefault(x => x.IdSoggetto == item.IdSoggetto);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = item.IdCanale;
						if (item.IdCanale != 0) stampacanale.DescrizioneCanale = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;

						stampacanale.IdSoggetto = item.IdSoggetto;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampa.Add(stampacanale);
					}

					// The quota is moved from package revenue to extras, so the account's combined
					// amount is unchanged.
					stampacanale.Extras += vettoripartizione[0];
					stampacanale.Prodotto -= vettoripartizione[0];
				}
			}

			decimal totaleprodotto = ListaStampa.Select(x => x.Prodotto).Sum();
			decimal totalecamere = ListaStampa.Select(x => x.Camere).Sum();
			decimal totalepresenze = ListaStampa.Select(x => x.Presenze).Sum();
			decimal totaleextras = ListaStampa.Select(x => x.Extras).Sum();

			// Only one pass, for channel 0, because every charge row carries channel 0 here.
			AggiornaPercentuali(ListaStampa, 0, totaleprodotto, totalecamere, totalepresenze, totaleextras);

			//Adesso recupero l'anno prima
			DateTime DataIinizioPrec = DataIniziale.AddYears(-1);
			DateTime DataIfinePrec = DataFinale.AddYears(-1);

			// Same filters and switches as the current period, so the two years can be compared.
			ObservableCollection<Addebiti> AddebitiP = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, swscorporacanale, true, idcanalefiltro, swScorporoCommissioni);
			ObservableCollection<StampaCanale> ListaStampaP = new ObservableCollection<StampaCanale>();

			foreach (Addebiti item in AddebitiP)
			{
				int idcanale = 0;
				StampaCanale stampacanale = ListaStampaP.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == item.IdClifor);
				if (stampacanale == null)
				{
					stampacanale = new StampaCanale();
					stampacanale.IdCanale = idcanale;
					if (idcanale != 0)
					{
						Canali canale = ListaCanali.FirstOrDefault(x => x.Id == idcanale);
						if (canale != null)
							stampacanale.DescrizioneCanale = canale.Descrizione;
						else
							idcanale = 0; //Se il canale non è più disponibile lo metto su "zero"
					}

					stampacanale.IdSoggetto = item.IdClifor;
					if (stampacanale.IdSoggetto != 0)
					{
						int codice;
						string descrizione;
						provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
						stampacanale.CodiceSoggetto = codice;
						stampacanale.DescrizioneSoggetto = descrizione;
					}

					ListaStampaP.Add(stampacanale);
				}

				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				if (item.Servizio.htlTipoServizio == "A" || item.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
					stampacanale.Prodotto += totalerecord;
				else
					stampacanale.Extras += totalerecord;
			}

			provider.AggiornaComponenti(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, ListaStampaP, "", idcanalefiltro);
			provider.AggiornaCamere(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, ListaStampaP, "", idcanalefiltro);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, 4, idcanalefiltro);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];
					if (vettoripartizione[0] == 0) continue;

					StampaCanale stampacanale = ListaStampaP.FirstOrDefault(x => x.IdSoggetto == item.IdSoggetto);
					if (stampacanale == null)
					{
						stampacanale = new StampaCanale();
						stampacanale.IdCanale = item.IdCanale;
						if (item.IdCanale != 0) stampacanale.DescrizioneCanale = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;

						stampacanale.IdSoggetto = item.IdSoggetto;
						if (stampacanale.IdSoggetto != 0)
						{
							int codice;
							string descrizione;
							provider.DescrizioneClifor(stampacanale.IdSoggetto, out codice, out descrizione);
							stampacanale.CodiceSoggetto = codice;
							stampacanale.DescrizioneSoggetto = descrizione;
						}

						ListaStampaP.Add(stampacanale);
					}

					stampacanale.Extras += vettoripartizione[0];
					stampacanale.Prodotto -= vettoripartizione[0];
				}
			}

			// Aggiorno i totali
			totaleprodotto = ListaStampaP.Select(x => x.Prodotto).Sum();
			totalecamere = ListaStampaP.Select(x => x.Camere).Sum();
			totalepresenze = ListaStampaP.Select(x => x.Presenze).Sum();
			totaleextras = ListaStampaP.Select(x => x.Extras).Sum();

			AggiornaPercentuali(ListaStampaP, 0, totaleprodotto, totalecamere, totalepresenze, totaleextras);

			//Ora faccio il cross
			foreach (StampaCanale item in ListaStampaP)
			{
				StampaCanale stampaapcorrente = ListaStampa.FirstOrDefault(x => x.IdCanale == item.IdCanale && x.IdSoggetto == item.IdSoggetto);
				if (stampaapcorrente == null) //Se non c'è lo aggiungo
				{
					stampaapcorrente = new StampaCanale();
					stampaapcorrente.IdCanale = item.IdCanale;
					stampaapcorrente.DescrizioneCanale = item.DescrizioneCanale;
					stampaapcorrente.IdSoggetto = item.IdSoggetto;
					stampaapcorrente.CodiceSoggetto = item.CodiceSoggetto;
					stampaapcorrente.DescrizioneSoggetto = item.DescrizioneSoggetto;

					ListaStampa.Add(stampaapcorrente);
				}

				//E aggiorno i campi AP
				stampaapcorrente.ProdottoAP = item.Prodotto;
				stampaapcorrente.ProdottoPercentualeAP = item.ProdottoPercentuale;
				stampaapcorrente.ExtrasAP = item.Extras;
				stampaapcorrente.ExtrasPercentualeAP = item.ExtrasPercentuale;
				stampaapcorrente.CamereAP = item.Camere;
				stampaapcorrente.CamerePercentualeAP = item.CamerePercentuale;
				stampaapcorrente.PresenzeAP = item.Presenze;
				stampaapcorrente.PresenzePercentualeAP = item.PresenzePercentuale;
			}

			//Ordino per importo fatturato decrescente
			ListaStampa = new ObservableCollection<StampaCanale>(ListaStampa.OrderByDescending(o2 => o2.Prodotto));

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Stampa top account dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleProdotto";
			Parametro.Valore = totaleprodotto.ToString();
			Lista.Add(Parametro);
			// This overload receives the row collection directly instead of a list of data sets.
			ElsatixRepo report = new ElsatixRepo("AnalisiProduzione", ListaStampa, "TopAccount.rdlc", Lista);
			report.ShowDialog();
		}

		/// <summary>
		/// Top 100 clients. The provider returns each client with its charges and bookings. This
		/// method sums the charges into package and other totals, counts arrivals and nights, and
		/// keeps the 100 rows with the highest total.
		/// </summary>
		internal void StampaClientiTop()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			int? idcanale = null;
			// The channel filter is applied whenever one is selected, whatever the report type.
			if (CanaleFiltro != null) idcanale = CanaleFiltro.Id;

			ObservableCollection<ClientiTop> ListaClientiTop = provider.CaricaDatiClientiTop(StrutturaFiltro.Id, DataIniziale, DataFinale, idcanale, swscorporacommissioni: swScorporoCommissioni);
			ObservableCollection<StampaClientiTop> ListaStampa = new ObservableCollection<StampaClientiTop>();

			foreach (ClientiTop item in ListaClientiTop)
			{
				StampaClientiTop itemstampa = new StampaClientiTop();
				itemstampa.IdAnagrafica = item.IdAnagrafica;
				itemstampa.Nome = item.Nome;
				itemstampa.Email = item.Email;
				// Package charges (service type "A") and all others are summed separately. Throws
				// if a charge has no Servizio.
				itemstampa.TotaleArrangiamenti = item.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A").Sum(s => s.Totale);
				itemstampa.TotaleAddebiti = item.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio != "A").Sum(s => s.Totale);
				itemstampa.Totale = itemstampa.TotaleArrangiamenti + itemstampa.TotaleAddebiti;
				itemstampa.NumeroArrivi = item.ListaPrenotazioni.Count();
				itemstampa.NumeroNotti = item.ListaPrenotazioni.Sum(s => s.NumeroNotti);
				// Average stay in nights per arrival, computed in decimal. Example: 10 nights over
				// 4 arrivals give 2.5. With no arrivals it keeps its default.
				if (itemstampa.NumeroArrivi != 0)
					itemstampa.PermanenzaMedia = (decimal)itemstampa.NumeroNotti / itemstampa.NumeroArrivi;

				ListaStampa.Add(itemstampa);
			}

			//Ordino per importo fatturato decrescente e prendo solo i primi 100
			ListaStampa = new ObservableCollection<StampaClientiTop>(ListaStampa.OrderByDescending(x => x.Totale).Take(100));

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Stampa 100 clienti top dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			ElsatixRepo report = new ElsatixRepo("AnalisiProduzione", ListaStampa, "ClientiTop.rdlc", Lista);
			report.ShowDialog();
		}

		/// <summary>
		/// Analysis of one agency, month by month and package by package, current period against
		/// the previous year. Revenue goes into the AC fields and previous-year revenue into the AP
		/// fields of the same rows. Counts come from the provider, followed by averages and the two
		/// average-stay header values.
		/// </summary>
		internal void StampaAgenzia()
		{
			// The agency is required. Without it the method stops before the wait cursor is set.
			if (CliforFiltro == null)
			{
				MessageBox.Show("Impostare l'agenzia!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}

			Mouse.OverrideCursor = Cursors.Wait;

			ObservableCollection<StampaAgenzia> ListaStampa = new ObservableCollection<StampaAgenzia>();

			ObservableCollection<Addebiti> ListaAddebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, swordinativo: false, swscorporaripartizioni: false, swscorporacommissioni: swScorporoCommissioni);
			// All charges of the period are loaded and filtered in memory to the selected agency.
			foreach (Addebiti item in ListaAddebiti.Where(x => x.IdClifor == CliforFiltro.Id))
			{
				// The key is the month number, not year and month. In a period longer than a year,
				// or one crossing a year end, equal month numbers share a row.
				StampaAgenzia stampa = ListaStampa.FirstOrDefault(x => x.Mese == item.DataErogazione.Month && x.IdArrangiamento == item.IdServizi);
				if (stampa == null)
				{
					stampa = new StampaAgenzia();
					stampa.Mese = item.DataErogazione.Month;
					stampa.DescrizioneMese = InfoGlobali.DescrizioneMese(stampa.Mese);
					stampa.IdArrangiamento = item.IdServizi;
					stampa.Arrangiamento = item.Servizio.Codice;
					stampa.DescrizioneArrangiamento = item.Servizio.Descrizione;
					ListaStampa.Add(stampa);
				}

				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				stampa.RicavoArrangiamentiAC += totalerecord;
			}

			// "AC" tells these provider calls to fill the current-period fields of the same rows.
			provider.AggiornaComponentiAgenzia(StrutturaFiltro.Id, CliforFiltro.Id, DataIniziale, DataFinale, ListaStampa, "AC");
			provider.AggiornaCamereAgenzia(StrutturaFiltro.Id, CliforFiltro.Id, DataIniziale, DataFinale, ListaStampa, "AC");

			if (swScorporoQuote)
			{
				// Stays of all accounts are loaded and then filtered to the selected agency. Each
				// is matched to a row by month.
				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 5);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti.Where(x => x.IdSoggetto == CliforFiltro.Id))
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// The split is matched on the month alone, so it goes to the first row found
					// for that month, whatever bridator package. A row created here has no package or
					// month description.
					StampaAgenzia stampa = ListaStampa.FirstOrDefault(x => x.Mese == item.Data.Month);
					if (stampa == null)
					{
						stampa = new StampaAgenzia();
						stampa.Mese = item.Data.Month;
						ListaStampa.Add(stampa);
					}

					stampa.RicavoArrangiamentiAC -= vettoripartizione[0];
				}
			}

			//Adesso recupero l'anno prima
			DateTime DataIinizioPrec = DataIniziale.AddYears(-1);
			DateTime DataIfinePrec = DataFinale.AddYears(-1);
			// Previous-year charges are added to the same rows by month and package. A pair found
			// only in the previous year gets a new row whose AC fields stay zero.
			ListaAddebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, swordinativo: false, swscorporaripartizioni: false, swscorporacommissioni: swScorporoCommissioni);
			foreach (Addebiti item in ListaAddebiti.Where(x => x.IdClifor == CliforFiltro.Id))
			{
				StampaAgenzia stampa = ListaStampa.FirstOrDefault(x => x.Mese == item.DataErogazione.Month && x.IdArrangiamento == item.IdServizi);
				if (stampa == null)
				{
					stampa = new StampaAgenzia();
					stampa.Mese = item.DataErogazione.Month;
					stampa.DescrizioneMese = InfoGlobali.DescrizioneMese(stampa.Mese);
					stampa.IdArrangiamento = item.IdServizi;
					stampa.Arrangiamento = item.Servizio.Codice;
					stampa.DescrizioneArrangiamento = item.Servizio.Descrizione;
					ListaStampa.Add(stampa);
				}

				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				stampa.RicavoArrangiamentiAP += totalerecord;
			}

			// "AP" tells these calls to fill the previous-year fields.
			provider.AggiornaComponentiAgenzia(StrutturaFiltro.Id, CliforFiltro.Id, DataIinizioPrec, DataIfinePrec, ListaStampa, "AP");
			provider.AggiornaCamereAgenzia(StrutturaFiltro.Id, CliforFiltro.Id, DataIinizioPrec, DataIfinePrec, ListaStampa, "AP");

			if (swScorporoQuote)
			{
				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIinizioPrec, DataIfinePrec, 5);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti.Where(x => x.IdSoggetto == CliforFiltro.Id))
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					StampaAgenzia stampa = ListaStampa.FirstOrDefault(x => x.Mese == item.Data.Month);
					if (stampa == null)
					{
						stampa = new StampaAgenzia();
						stampa.Mese = item.Data.Month;
						ListaStampa.Add(stampa);
					}

					stampa.RicavoArrangiamentiAP -= vettoripartizione[0];
				}
			}

			// The averages are computed only when both revenue and divisor are non-zero. Example:
			// RicavoArrangiamentiAC 1000 over PresenzeAC 8 gives 125.00 after rounding to 2
			// decimals.
			foreach (StampaAgenzia item in ListaStampa)
			{
				if (item.RicavoArrangiamentiAC != 0 && item.PresenzeAC != 0) item.RicavoMedioPresenzaAC = FunzioniNumeriche.Arrotonda(item.RicavoArrangiamentiAC / item.PresenzeAC, 2);
				if (item.RicavoArrangiamentiAC != 0 && item.CamereAC != 0) item.RicavoMedioCameraAC = FunzioniNumeriche.Arrotonda(item.RicavoArrangiamentiAC / item.CamereAC, 2);
				if (item.RicavoArrangiamentiAP != 0 && item.PresenzeAP != 0) item.RicavoMedioPresenzaAP = FunzioniNumeriche.Arrotonda(item.RicavoArrangiamentiAP / item.PresenzeAP, 2);
				if (item.RicavoArrangiamentiAP != 0 && item.CamereAP != 0) item.RicavoMedioCameraAP = FunzioniNumeriche.Arrotonda(item.RicavoArrangiamentiAP / item.CamereAP, 2);
			}

			//Ordino per mese e arrangiamento
			ListaStampa = new ObservableCollection<StampaAgenzia>(ListaStampa.OrderBy(o1 => o1.Mese).ThenBy(o2 => o2.IdArrangiamento));

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Stampa analisi agenzia " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane + " dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "PermanenzaMediaAC";
			Parametro.Valore = string.Empty;
			// Average stay over all rows: total guest presences over total arrivals, as a string
			// such as "2.50" for 25 over 10, using the current culture's decimal separator. The
			// string is empty when either sum is zero.
			if (ListaStampa.Sum(x => x.PresenzeAC) != 0 && ListaStampa.Sum(x => x.ArriviAC) != 0)
			{
				decimal permanenzamedia = (decimal)ListaStampa.Sum(x => x.PresenzeAC) / ListaStampa.Sum(x => x.ArriviAC);
				Parametro.Valore = permanenzamedia.ToString("#0.00");
			}
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "PermanenzaMediaAP";
			Parametro.Valore = string.Empty;
			if (ListaStampa.Sum(x => x.PresenzeAP) != 0 && ListaStampa.Sum(x => x.ArriviAP) != 0)
			{
				decimal permanenzamedia = (decimal)ListaStampa.Sum(x => x.PresenzeAP) / ListaStampa.Sum(x => x.ArriviAP);
				Parametro.Valore = permanenzamedia.ToString("#0.00");
			}
			Lista.Add(Parametro);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaStampa, "AnalisiAgenzia.rdlc", Lista);
			dw.ShowDialog();
		}

		/// <summary>
		/// Age and weekday analysis. The provider builds two ready-made lists, and both are passed
		/// to one layout as separate data sets.
		/// </summary>
		internal void StampaEtaGiorno()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			// CliforFiltro is passed even when null. The header shows the agency only when one is
			// selected.
			ObservableCollection<StampaEta> ListaEta = provider.AggiornaComponentiEta(StrutturaFiltro.Id, CliforFiltro, DataIniziale, DataFinale);
			ObservableCollection<StampaGiorniSettimana> ListaGiorni = provider.AggiornaCamereGiorniSettimana(StrutturaFiltro.Id, CliforFiltro, DataIniziale, DataFinale);

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Stampa analisi età e giorni della settimana dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			if (CliforFiltro != null) Parametro.Valore += " per " + CliforFiltro.Codice + " - " + CliforFiltro.RagionprineVane;
			Lista.Add(Parametro);

			// The two lists go in this order, age first and weekdays second.
			ObservableCollection<object> ListaOggettiStampa = new ObservableCollection<object>() { ListaEta, ListaGiorni };
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggettiStampa, "AnalisiEtaGiorno.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Daily production: charges are grouped by channel and charge day, split into package
		/// revenue and services. The provider adds counts per day, and the optional quota is
		/// subtracted. The daily percentage overload then sets totals and shares within each
		/// channel.
		/// </summary>
		internal void StampaAnalisiGiornaliera()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			// This is the only report that asks the loader to split allocations
			// (swscorporaripartizioni true).
			ObservableCollection<Addebiti> Addebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, swordinativo: true, swscorporaripartizioni: true, swscorporacommissioni: swScorporoCommissioni);
			ObservableCollection<StampaGiornaliera> ListaStampa = new ObservableCollection<StampaGiornaliera>();

			foreach (Addebiti item in Addebiti)
			{
				int idcanale = 0;
				if (item.CanaleAddebito != null) idcanale = item.CanaleAddebito.Value;
				StampaGiornaliera stampagiorno = ListaStampa.FirstOrDefault(x => x.IdCanale == idcanale && x.Giorno == item.DataAddebito);
				if (stampagiorno == null)
				{
					stampagiorno = new StampaGiornaliera();
					stampagiorno.Giorno = (DateTime)item.DataAddebito;
					stampagiorno.IdCanale = idcanale;
					if (idcanale != 0)
					{
						Canali canale = ListaCanali.FirstOrDefault(x => x.Id == idcanale);
						if (canale != null)
							stampagiorno.DescrizioneCanale = canale.Descrizione;
						else
							idcanale = 0; //Se il canale non è più disponibile lo metto su "zero"
					}
					ListaStampa.Add(stampagiorno);
				}

				decimal totalerecord = (item.Valore - item.Sconto) * item.Quantita;

				// Same classification as the top account report: packages and
				// swRicavoMedioSoggiorno departments count as Prodotto, everything else as
				// ProdottoServizi.
				if (item.Servizio.htlTipoServizio == "A" || item.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
					stampagiorno.Prodotto += totalerecord;
				else
					stampagiorno.ProdottoServizi += totalerecord;
			}

			// swGiorno tells these calls that the rows are per day. No mode string is passed.
			provider.AggiornaComponenti(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, swGiorno: true);
			provider.AggiornaCamere(StrutturaFiltro.Id, DataIniziale, DataFinale, ListaStampa, swGiorno: true);

			if (swScorporoQuote)
			{
				//Leggo l'id del reparto alloggi
				int idrepartoalloggi;
				idrepartoalloggi = ListaReparti.First(x => x.TipoProduzione == 1).Id;

				ObservableCollection<ScorporoArrangiamenti> listaarrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataIniziale, DataFinale, 1);
				foreach (ScorporoArrangiamenti item in listaarrangiamenti)
				{
					Servizi arrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (arrangiamento == null || arrangiamento.ListaQuote.Count() == 0) continue;

					Serviziquote quota = arrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quota == null) continue;

					decimal[] vettoripartizione = { 0, 0, 0, 0, 0 };
					vettoripartizione[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
					vettoripartizione[0] = vettoripartizione[1] + vettoripartizione[2] + vettoripartizione[3] + vettoripartizione[4];

					if (vettoripartizione[0] == 0) continue;

					// The split goes to the row for bridator own channel and day. A day with no charges
					// gets a new row that carries only the negative amount.
					StampaGiornaliera stampagiorno = ListaStampa.FirstOrDefault(x => x.IdCanale == item.IdCanale & x.Giorno == item.Data);
					if (stampagiorno == null)
					{
						stampagiorno = new StampaGiornaliera();
						stampagiorno.Giorno = item.Data;
						stampagiorno.IdCanale = item.IdCanale;
						// First throws if the stay's channel is not in ListaCanali.
						if (item.IdCanale != 0) stampagiorno.DescrizioneCanale = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;
						ListaStampa.Add(stampagiorno);
					}

					stampagiorno.Prodotto -= vettoripartizione[0];
				}
			}

			// Totals after the quota split. The combined total is the divisor for
			// TotalePercentuale in each row.
			decimal totaleprodotto = ListaStampa.Select(x => x.Prodotto).Sum();
			decimal totaleextras = ListaStampa.Select(x => x.ProdottoServizi).Sum();
			decimal totale = totaleprodotto + totaleextras;
			decimal totalecamere = ListaStampa.Select(x => x.Camere).Sum();
			decimal totalepresenze = ListaStampa.Select(x => x.Presenze).Sum();

			// Channel 0 is updated on bridator own because charges with no channel are not listed in
			// ListaCanali.
			AggiornaPercentuali(ListaStampa, 0, totaleprodotto, totalecamere, totalepresenze, totaleextras);
			foreach (Canali canale in ListaCanali)
				AggiornaPercentuali(ListaStampa, canale.Id, totaleprodotto, totalecamere, totalepresenze, totaleextras);

			//Ordino per giorno e canale
			ListaStampa = new ObservableCollection<StampaGiornaliera>(ListaStampa.OrderBy(o => o.Giorno).ThenBy(o1 => o1.IdCanale));

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			Parametro.Valore = "Analisi produzione giornaliera dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleProdotto";
			Parametro.Valore = totaleprodotto.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleProdottoServizi";
			Parametro.Valore = totaleextras.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotalePresenze";
			Parametro.Valore = totalepresenze.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			// The combined total of room revenue and services is passed separately from its two
			// parts.
			Parametro.Nome = "TotaleTotale";
			Parametro.Valore = totale.ToString();
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "TotaleCamere";
			Parametro.Valore = totalecamere.ToString();
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(ListaStampa);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiProduzioneGiornaliera.rdlc", Lista, true);
			dw.ShowDialog();
		}

		/// <summary>
		/// Occupancy by typology. The provider builds the rows, and the header adds the agency and
		/// the channel when selected.
		/// </summary>
		private void StampaAnalisiOccupazione()
		{
			Mouse.OverrideCursor = Cursors.Wait;

			ObservableCollection<StampaOccupazione> DatiOccupazione;
			// For one licence value and two client codes a dedicated loader is used. It takes
			// neither the commission switch nor the channel filter.
			if (InfoGlobali.LicenzaUso == "463" && CliforFiltro != null && (CliforFiltro.Codice == 1483 || CliforFiltro.Codice == 32)) //Solo per due clienti specifici
				DatiOccupazione = provider.CaricaDatiAnalisiOccupazioneTUI(StrutturaFiltro.Id, DataIniziale, DataFinale, CliforFiltro);
			else
				DatiOccupazione = provider.CaricaDatiAnalisiOccupazione(StrutturaFiltro.Id, DataIniziale, DataFinale, swScorporoCommissioni, CliforFiltro, CanaleFiltro);

			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> Lista = new List<ParametriReport>();
			ParametriReport Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione1";
			Parametro.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			Lista.Add(Parametro);
			Parametro = new ParametriReport();
			Parametro.Nome = "Intestazione2";
			// Inclusive day count, as in the rooms report.
			int giorni = DataFinale.Subtract(DataIniziale).Days + 1;
			Parametro.Valore = "Statistica per occupazione per tipologia dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString() + " (gg." + giorni.ToString() + ")";
			// Agency and channel are appended independently, so the header can name both.
			if (CliforFiltro != null) Parametro.Valore += " per l'agenzia " + CliforFiltro.Codice + " " + CliforFiltro.RagionprineVane;
			if (CanaleFiltro != null) Parametro.Valore += " per il canale " + CanaleFiltro.Descrizione;
			Lista.Add(Parametro);
			List<object> ListaOggetti = new List<object>();
			ListaOggetti.Add(DatiOccupazione);
			ElsatixRepo dw = new ElsatixRepo("AnalisiProduzione", ListaOggetti, "AnalisiOccupazione.rdlc", Lista, true);
			dw.ShowDialog();
		}
	}
}
