/*
 * Builds the selection state for charge-point sales statistics and turns a selection into a
 * printed report. The constructor loads lookup lists through the provider, fills fixed code lists
 * for print type, sort order, food type and meal, and preselects the first entry of each on
 * GestionePuntiAddebitoStatisticheCorrente. StampaCommand runs Stampa, which sends that same
 * object to CaricaDatiStampa. Stampa then groups or sorts the returned rows by TipoStampa.Codice
 * and OrdineStampa.Codice, picks an .rdlc layout and header parameters, and shows them in a modal
 * ElsatixRepo window. EsciCommand, and the constructor when it finds no structures, close the page
 * through Chiudi.
 */
using Controlli.Command;
using GestionePuntiAddebitoStatistiche.DataAccess;
using GestionePuntiAddebitoStatistiche.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Visibility = System.Windows.Visibility;

namespace GestionePuntiAddebitoStatistiche.VVModel
{
	public class GestionePuntiAddebitoStatisticheVVM : ZENRELORModel
	{
		/// <summary>
		/// Set once in the constructor; every load, at startup and on each print, goes through it.
		/// </summary>
		private readonly GestionePuntiAddebitoStatisticheProvider provider;

		/// <summary>
		/// Holds the user's choices (dates, print type, order, filters) and the totals shown in the
		/// report footer; Stampa passes it whole to the provider.
		/// </summary>
		private Model.GestionePuntiAddebitoStatistiche gestionepuntiaddebitostatistichecorrente;
		private ObservableCollection<Strutturericettive> listastrutturericettive;
		private ObservableCollection<Risorse> listarisorse;
		private ObservableCollection<GestioneTabelle.Tabelle> listareparti;
		private ObservableCollection<GestioneTabelle.Tabelle> listagruppimerceologici;
		private ObservableCollection<Servizi> listaservizi;
		private ObservableCollection<Puntiaddebito> listapuntiaddebito;
		private ObservableCollection<Puntiaddebito> listapuntiaddebitoperrisorsa;
		private ObservableCollection<GestioneTabelle.Tabelle> listatipistampa;
		private ObservableCollection<GestioneTabelle.Tabelle> listaordinistampa;
		private ObservableCollection<GestionePuntiAddebitoStatisticheStampa> listagestionepuntiaddebitostatistichestampa;
		private ObservableCollection<GestioneTabelle.Tabelle> listacanali;
		private ObservableCollection<GestioneTabelle.Tabelle> listatipofood;
		private ObservableCollection<GestioneTabelle.Tabelle> listapasti;

		/// <summary>
		/// Each setter raises OnPropertyChanged with a literal name, so renaming a property means
		/// updating its string too, or bound controls stop refreshing.
		/// </summary>
		public Model.GestionePuntiAddebitoStatistiche GestionePuntiAddebitoStatisticheCorrente
		{
			get => gestionepuntiaddebitostatistichecorrente;
			set
			{
				gestionepuntiaddebitostatistichecorrente = value;
				OnPropertyChanged("GestionePuntiAddebitoStatisticheCorrente");
			}
		}
		public ObservableCollection<Strutturericettive> ListaStruttureRicettive
		{
			get => listastrutturericettive;
			set
			{
				listastrutturericettive = value;
				OnPropertyChanged("ListaStruttureRicettive");
			}
		}
		public ObservableCollection<Risorse> ListaRisorse
		{
			get => listarisorse;
			set
			{
				listarisorse = value;
				OnPropertyChanged("ListaRisorse");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaReparti
		{
			get => listareparti;
			set
			{
				listareparti = value;
				OnPropertyChanged("ListaReparti");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaGruppiMerceologici
		{
			get => listagruppimerceologici;
			set
			{
				listagruppimerceologici = value;
				OnPropertyChanged("ListaGruppiMerceologici");
			}
		}
		public ObservableCollection<Servizi> ListaServizi
		{
			get => listaservizi;
			set
			{
				listaservizi = value;
				OnPropertyChanged("ListaServizi");
			}
		}
		public ObservableCollection<Puntiaddebito> ListaPuntiAddebito
		{
			get => listapuntiaddebito;
			set
			{
				listapuntiaddebito = value;
				OnPropertyChanged("ListaPuntiAddebito");
			}
		}
		public ObservableCollection<Puntiaddebito> ListaPuntiAddebitoPerRisorsa
		{
			get => listapuntiaddebitoperrisorsa;
			set
			{
				listapuntiaddebitoperrisorsa = value;
				OnPropertyChanged("ListaPuntiAddebitoPerRisorsa");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaTipiStampa
		{
			get => listatipistampa;
			set
			{
				listatipistampa = value;
				OnPropertyChanged("ListaTipiStampa");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaOrdiniStampa
		{
			get => listaordinistampa;
			set
			{
				listaordinistampa = value;
				OnPropertyChanged("ListaOrdiniStampa");
			}
		}
		/// <summary>
		/// Stampa reassigns this on every print. For print type T it is replaced a second time with
		/// the per-day grouping.
		/// </summary>
		public ObservableCollection<GestionePuntiAddebitoStatisticheStampa> ListaGestionePuntiAddebitoStatisticheStampa
		{
			get => listagestionepuntiaddebitostatistichestampa;
			set
			{
				listagestionepuntiaddebitostatistichestampa = value;
				OnPropertyChanged("ListaGestionePuntiAddebitoStatisticheStampa");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaCanali
		{
			get => listacanali;
			set
			{
				listacanali = value;
				OnPropertyChanged("ListaCanali");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaTipoFood
		{
			get => listatipofood;
			set
			{
				listatipofood = value;
				OnPropertyChanged("ListaTipoFood");
			}
		}
		public ObservableCollection<GestioneTabelle.Tabelle> ListaPasti
		{
			get => listapasti;
			set
			{
				listapasti = value;
				OnPropertyChanged("ListaPasti");
			}
		}

		public DelegateCommand StampaCommand { get; private set; }
		public DelegateCommand EsciCommand { get; private set; }

		public GestionePuntiAddebitoStatisticheVVM(GestionePuntiAddebitoStatisticheProvider provider)
		{
			this.provider = provider;
			// If no accommodation structure comes back, the page is closed and construction stops
			// here. Every later list, the current selection and both commands are then left unset.
			ListaStruttureRicettive = this.provider.CaricaStruttureRicettive();
			if (ListaStruttureRicettive.Count() == 0)
			{
				Chiudi();
				return;
			}
			// Resources are loaded only for the first structure in the list; the Count check above
			// means FirstOrDefault is not null here.
			ListaRisorse = this.provider.CaricaRisorse(ListaStruttureRicettive.FirstOrDefault().Id);
			GestionePuntiAddebitoStatisticheCorrente = new Model.GestionePuntiAddebitoStatistiche();
			// Both ends of the date range start on the working date loaded from the provider, so
			// the first print covers a single day.
			GestionePuntiAddebitoStatisticheCorrente.DataLavoro = this.provider.CaricaDataLavoro();
			GestionePuntiAddebitoStatisticheCorrente.DallaData = GestionePuntiAddebitoStatisticheCorrente.DataLavoro;
			GestionePuntiAddebitoStatisticheCorrente.AllaData = GestionePuntiAddebitoStatisticheCorrente.DataLavoro;
			// The switch stays hidden unless the licence is "723" or debug mode is on;
			// Visibility.Hidden still reserves bridator space in the layout.
			GestionePuntiAddebitoStatisticheCorrente.swEscludiGMIsVisible = Visibility.Hidden;
			if (InfoGlobali.LicenzaUso == "723" || InfoGlobali.ModalitaDebug)
				GestionePuntiAddebitoStatisticheCorrente.swEscludiGMIsVisible = Visibility.Visible;
			ListaServizi = this.provider.CaricaServizi();
			ListaReparti = this.provider.CaricaReparti();
			ListaGruppiMerceologici = this.provider.CaricaGruppiMerceologici();
			ListaPuntiAddebito = this.provider.CaricaPuntiAddebito();
			// The combo is filled with Clone() results rather than the ListaPuntiAddebito items
			// themselves, building a separate collection item by item.
			GestionePuntiAddebitoStatisticheCorrente.ListaPuntiAddebitoCombo = new ObservablePuntiAddebitoList();
			foreach (var x in ListaPuntiAddebito) GestionePuntiAddebitoStatisticheCorrente.ListaPuntiAddebitoCombo.Add(x.Clone());
			ListaCanali = this.provider.CaricaCanali();
			// The codes below are the ones Stampa switches on; a new entry needs a matching case
			// there or bridator print opens with no layout.
			ListaTipiStampa = new ObservableCollection<GestioneTabelle.Tabelle>();
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Reparto" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "Gruppo merceologico" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Dettagliata" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Coperti" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "Coperti/Camera" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Camera" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Riepilogo per giorno" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Coperti/Produzione" });
			ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "Z", Descrizione = "Occupazione tavoli" });
			// Reparto/Costo is offered only under one licence value; Stampa handles its code S
			// together with R.
			if (InfoGlobali.LicenzaUso == "785") ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Reparto/Costo" });
			// Stampa reads these codes differently per report. Only G honours Q, sorting by
			// quantity. R, D and T treat every code but C as alphabetical. The cover, room and
			// table reports ignore the order entirely.
			ListaOrdiniStampa = new ObservableCollection<GestioneTabelle.Tabelle>();
			ListaOrdiniStampa.Add(new GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Codice" });
			ListaOrdiniStampa.Add(new GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Alfabetica" });
			ListaOrdiniStampa.Add(new GestioneTabelle.Tabelle() { Codice = "Q", Descrizione = "Quantità" });
			// TipoFood and Pasto are not read anywhere in this class; they travel on the current
			// object into CaricaDatiStampa.
			ListaTipoFood = new ObservableCollection<GestioneTabelle.Tabelle>();
			ListaTipoFood.Add(new GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Tutti" });
			ListaTipoFood.Add(new GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Si" });
			ListaTipoFood.Add(new GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "No" });
			ListaPasti = new ObservableCollection<GestioneTabelle.Tabelle>();
			ListaPasti.Add(new GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Tutti" });
			ListaPasti.Add(new GestioneTabelle.Tabelle() { Codice = "B", Descrizione = "Breakfast" });
			ListaPasti.Add(new GestioneTabelle.Tabelle() { Codice = "L", Descrizione = "Lunch" });
			ListaPasti.Add(new GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Dinner" });
			// Every selection starts on bridator first entry: department report, sort by code, all food
			// types and all meals.
			GestionePuntiAddebitoStatisticheCorrente.TipoStampa = ListaTipiStampa.FirstOrDefault();
			GestionePuntiAddebitoStatisticheCorrente.OrdineStampa = ListaOrdiniStampa.FirstOrDefault();
			GestionePuntiAddebitoStatisticheCorrente.TipoFood = ListaTipoFood.FirstOrDefault();
			GestionePuntiAddebitoStatisticheCorrente.Pasto = ListaPasti.FirstOrDefault();
			// Both commands can always run; Stampa does bridator own checks and shows a message instead
			// of being disabled.
			StampaCommand = new DelegateCommand(o => Stampa(), o => { return true; });
			EsciCommand = new DelegateCommand(o => Chiudi(), o => { return true; });
		}
		private void Stampa()
		{
			// The table-occupancy report needs a resource. The check runs before the data load, so
			// no query is made without one.
			if (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice == "Z" && GestionePuntiAddebitoStatisticheCorrente.Risorsa == null)
			{
				System.Windows.MessageBox.Show("Attenzione bisogna selezionare una risorsa.", InfoGlobali.TitoloMessaggio);
				return;
			}
			// Totals are zeroed before loading. CaricaDatiStampa receives the whole object, and
			// Intestazione2 later prints whatever TotaleCoperti and TotaleOccupati hold after that
			// call.
			GestionePuntiAddebitoStatisticheCorrente.TotaleCoperti = 0;
			GestionePuntiAddebitoStatisticheCorrente.TotaleOccupati = 0;
			ListaGestionePuntiAddebitoStatisticheStampa = provider.CaricaDatiStampa(GestionePuntiAddebitoStatisticheCorrente);
			// An empty result stops here with a message, so no report window opens for an empty
			// selection.
			if (ListaGestionePuntiAddebitoStatisticheStampa.Count() == 0)
			{
				System.Windows.MessageBox.Show("Attenzione non esistono dati da stampare per questa selezione.", InfoGlobali.TitoloMessaggio);
				return;
			}

			var nomereport = string.Empty;

			List<Main.ParametriReport> lstParam = new List<Main.ParametriReport>();
			// Starts empty. Each case either fills it by grouping or points it at the loaded rows,
			// then replaces it with a sorted copy, which is what the report receives.
			ObservableCollection<GestionePuntiAddebitoStatisticheStampa> LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>();
			// Each case sets this header's Valore and adds it first, followed by an empty
			// Intestazione1. Intestazione2 is added after the switch, so every report gets the
			// three parameters in that order.
			Main.ParametriReport p = new Main.ParametriReport();
			p.Nome = "Intestazione";
			switch (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice)
			{
				// R and S share grouping and sorting; S only swaps the header text and the layout
				// file.
				case "R":
				case "S":
					{
						p.Valore = "Stampa statistica portate per reparto dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
						if (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice == "S")
                            p.Valore = "Stampa statistica portate per reparto costo dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
						foreach (var record in ListaGestionePuntiAddebitoStatisticheStampa)
						{
							// Rows merge when department, product group, service and price all
							// match, and their quantities are summed. Example: service 12 in
							// department 1 at price 3.50 with quantities 2 and 5 becomes one row
							// of 7, while a third row at 4.00 stays separate.
							var recordnuovo = LifPaStS.FirstOrDefault(z => z.IdReparto == record.IdReparto && z.IdGruppoMerceologico == record.IdGruppoMerceologico && z.IdServizio == record.IdServizio && z.Prezzo == record.Prezzo);
							if (recordnuovo == null)
							{
								recordnuovo = new GestionePuntiAddebitoStatisticheStampa();
								recordnuovo.IdReparto = record.IdReparto;
								recordnuovo.DescrizioneReparto = record.DescrizioneReparto;
								recordnuovo.IdServizio = record.IdServizio;
								recordnuovo.CodiceServizio = record.CodiceServizio;
								recordnuovo.DescrizioneServizio = record.DescrizioneServizio;
								recordnuovo.IdGruppoMerceologico = record.IdGruppoMerceologico;
								recordnuovo.DescrizioneGruppoMerceologico = record.DescrizioneGruppoMerceologico;
								recordnuovo.Prezzo = record.Prezzo;
								// PrezzoCosto is copied from the first row of each group and is
								// not summed; it feeds the cost layout chosen for S.
								recordnuovo.PrezzoCosto = record.PrezzoCosto;
								LifPaStS.Add(recordnuovo);
							}
							recordnuovo.Quantita += record.Quantita;
						}
						// Sorts by department, then group, then service code for order C. A and Q
						// both fall to service description.
						if (GestionePuntiAddebitoStatisticheCorrente.OrdineStampa.Codice == "C")
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.CodiceServizio));
						else
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.DescrizioneServizio));
						nomereport = "GestionePuntiAddebitoStatisticheStampaReparto.rdlc";
						if (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice == "S")
                            nomereport = "GestionePuntiAddebitoStatisticheStampaRepartoCosto.rdlc";
						break;
					}
				case "G":
					p.Valore = "Stampa statistica portate per gruppo merceologico dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
					foreach (var record in ListaGestionePuntiAddebitoStatisticheStampa)
					{
						// Department is not part of this key, so the same service at the same
						// price merges across departments. The new row carries no department
						// fields.
						var recordnuovo = LifPaStS.FirstOrDefault(z => z.IdGruppoMerceologico == record.IdGruppoMerceologico && z.IdServizio== record.IdServizio && z.Prezzo == record.Prezzo);
						if (recordnuovo == null)
						{
							recordnuovo = new GestionePuntiAddebitoStatisticheStampa();
							recordnuovo.IdServizio = record.IdServizio;
							recordnuovo.CodiceServizio = record.CodiceServizio;
							recordnuovo.DescrizioneServizio = record.DescrizioneServizio;
							recordnuovo.IdGruppoMerceologico = record.IdGruppoMerceologico;
							recordnuovo.DescrizioneGruppoMerceologico = record.DescrizioneGruppoMerceologico;
							recordnuovo.Prezzo = record.Prezzo;
							LifPaStS.Add(recordnuovo);
						}
						recordnuovo.Quantita += record.Quantita;
					}
					// All three sort codes are handled here; Q sorts ascending by the summed
					// quantity within each group.
					switch (GestionePuntiAddebitoStatisticheCorrente.OrdineStampa.Codice)
					{
						case "A":
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.DescrizioneServizio));
							break;
						case "C":
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.CodiceServizio));
							break;
						case "Q":
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.Quantita));
							break;
					}
                    nomereport = "GestionePuntiAddebitoStatisticheStampaGruppoMerceologico.rdlc";
					break;
				case "D":
					p.Valore = "Stampa statistica portate dettagliata dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
					// The detailed report takes the loaded rows unmerged, only re-sorted by group
					// and then by code or description.
					LifPaStS = ListaGestionePuntiAddebitoStatisticheStampa;
					if (GestionePuntiAddebitoStatisticheCorrente.OrdineStampa.Codice == "C")
						LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.CodiceServizio));
					else
						LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.DescrizioneServizio));
                    nomereport = "GestionePuntiAddebitoStatisticheStampaServizio.rdlc";
					break;
				case "T":
					{
						p.Valore = "Stampa statistica portate riepilogo per data dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
						var ListaGestionePuntiAddebitoStatisticheStampaTMP = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>();
						foreach (var record in ListaGestionePuntiAddebitoStatisticheStampa)
						{
							// Rows merge by service and registration date only; price and
							// descriptions come from the first row seen. Example: rows (service 5,
							// day 1, qty 2), (5, day 1, 3) and (5, day 2, 1) give (5, day 1, 5)
							// and (5, day 2, 1).
							var recordnuovo = ListaGestionePuntiAddebitoStatisticheStampaTMP.FirstOrDefault(z => z.IdServizio == record.IdServizio && z.DataRegistrazione == record.DataRegistrazione);
							if (recordnuovo == null)
							{
								recordnuovo = new GestionePuntiAddebitoStatisticheStampa();
								recordnuovo.IdServizio = record.IdServizio;
								recordnuovo.DescrizioneServizio = record.DescrizioneServizio;
								recordnuovo.DescrizioneGruppoMerceologico = record.DescrizioneGruppoMerceologico;
								recordnuovo.DescrizioneReparto = record.DescrizioneReparto;
								recordnuovo.DataRegistrazione = record.DataRegistrazione;
								recordnuovo.Prezzo = record.Prezzo;
								ListaGestionePuntiAddebitoStatisticheStampaTMP.Add(recordnuovo);
							}
							recordnuovo.Quantita += record.Quantita;
						}
						// The public list is replaced with the per-day grouping, which raises
						// PropertyChanged, before it is sorted into LifPaStS.
						ListaGestionePuntiAddebitoStatisticheStampa = ListaGestionePuntiAddebitoStatisticheStampaTMP;
						lstParam.Add(p);
						lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
						LifPaStS = ListaGestionePuntiAddebitoStatisticheStampa;
						// Date is the last key, so each service's days appear in chronological
						// order.
						if (GestionePuntiAddebitoStatisticheCorrente.OrdineStampa.Codice == "C")
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.CodiceServizio).ThenBy(z => z.DataRegistrazione));
						else
							LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.DescrizioneServizio).ThenBy(z => z.DataRegistrazione));
						nomereport = "GestionePuntiAddebitoStatisticheStampaServizioPerData.rdlc";
						break;
					}
				case "O":
				case "C":
				case "P":
					p.Valore = "Stampa statistica coperti dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
					LifPaStS = ListaGestionePuntiAddebitoStatisticheStampa;
					// The three cover reports ignore OrdineStampa and sort only by registration
					// date; O and P then swap the layout file.
					LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DataRegistrazione));
					nomereport = "GestionePuntiAddebitoStatisticheStampaCoperti.rdlc";
					if (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice == "O")
						nomereport = "GestionePuntiAddebitoStatisticheStampaCopertiCamera.rdlc";
					if (GestionePuntiAddebitoStatisticheCorrente.TipoStampa.Codice == "P")
						nomereport = "GestionePuntiAddebitoStatisticheStampaCopertiProduzione.rdlc";
					break;
				case "M":
					p.Valore = "Stampa statistica portate per reparto dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
					LifPaStS = ListaGestionePuntiAddebitoStatisticheStampa;
					// Rows stay unmerged, sorted by group and then NumeroComanda.
					LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.NumeroComanda));
					nomereport = "GestionePuntiAddebitoStatisticheStampaCamera.rdlc";
					break;
				case "Z":
					p.Valore = "Stampa statistica occupazione tavoli dalla data " + GestionePuntiAddebitoStatisticheCorrente.DallaData.ToShortDateString() + " alla data " + GestionePuntiAddebitoStatisticheCorrente.AllaData.ToShortDateString();
					lstParam.Add(p);
					lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione1", Valore = string.Empty });
					LifPaStS = ListaGestionePuntiAddebitoStatisticheStampa;
					// Uses the same ordering as M, with the table-occupancy layout.
					LifPaStS = new ObservableCollection<GestionePuntiAddebitoStatisticheStampa>(LifPaStS.OrderBy(z => z.DescrizioneGruppoMerceologico).ThenBy(z => z.NumeroComanda));
					nomereport = "GestionePuntiAddebitoStatisticheStampaOccTavoli.rdlc";
					break;
			}
			// Added for every print type, using the totals as they stand after CaricaDatiStampa.
			lstParam.Add(new Main.ParametriReport() { Nome = "Intestazione2", Valore = "Totale coperti " + GestionePuntiAddebitoStatisticheCorrente.TotaleCoperti.ToString() + " occupato " + GestionePuntiAddebitoStatisticheCorrente.TotaleOccupati.ToString() });
			// The first argument is the same name string Chiudi passes when closing the page.
			// ShowDialog blocks until the report window is closed.
			Main.ElsatixRepo rs = new Main.ElsatixRepo("GestionePuntiAddebitoStatistiche", LifPaStS, nomereport, lstParam);
			rs.ShowDialog();
		}
		private void Chiudi()
		{
			// Closes the page by name; EsciCommand calls this, and so does the constructor when no
			// structures exist.
			InfoGlobali.ChiudiPagina("GestionePuntiAddebitoStatistiche");
		}
	}
}
