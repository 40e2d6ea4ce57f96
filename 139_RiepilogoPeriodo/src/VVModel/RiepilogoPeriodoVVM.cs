/*
 * Collects filter choices (period, facility, departments, channels, goods groups, print type and
 * several scorporo switches) and turns charges loaded through RiepilogoPeriodoProvider into rows
 * for one of three reports. The constructor loads the lookup lists and adds fixed extra entries,
 * and Stampa checks the filters and dispatches on TipoStampa.Codice. For the period summary,
 * PreparaDati runs twice, first for the same period one year earlier and then for the chosen
 * period. Each run sums charges per department and per channel through RegistraValore and flattens
 * the department tree into indented StampaReparti rows. The previous-year rows are then merged
 * into the current list, percentages and occupancy parameters are computed, and the rows go to
 * ElsatixRepo. ListaReparti, ListaCanali, ListaServizi and ListaGruppiMerce are shared lookups
 * read by almost every step.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using RiepilogoPeriodo.DataAccess;
using RiepilogoPeriodo.Model;
using Addebiti = RiepilogoPeriodo.Model.Addebiti;
using Reparti = RiepilogoPeriodo.Model.Reparti;
using Servizi = RiepilogoPeriodo.Model.Servizi;
using Strutturericettive = RiepilogoPeriodo.Model.Strutturericettive;

namespace RiepilogoPeriodo.VVModel
{
	/// <summary>
	/// Every filter setter raises PropertyChanged with the property name so bound controls refresh;
	/// the DatiGeneraliHotel setter and the ListaUC field raise nothing.
	/// </summary>
	public class RiepilogoPeriodoVVM : INotifyPropertyChanged
	{
		public Stack<UserControl> ListaUC;
		Obvitix _datigeneralihotel;

		RiepilogoPeriodoProvider provider;

		public event PropertyChangedEventHandler PropertyChanged;


		/// <summary>
		/// Filled once in the constructor from VarieHotel.GetObviTix. DataLavoro sets the default
		/// period, and PreparaDati reads IdRepartoQuota1 to IdRepartoQuota4 from it by reflection,
		/// so those property names must exist on Obvitix.
		/// </summary>
		public Obvitix DatiGeneraliHotel
		{
			get { return (_datigeneralihotel); }
			set
			{
				_datigeneralihotel = value;
			}
		}

		//FILTRI:
		DateTime datainiziale;
		public DateTime DataIniziale
		{
			get { return (datainiziale); }
			set { datainiziale = value; OnPropertyChanged("DataIniziale"); }
		}

		DateTime datafinale;
		public DateTime DataFinale
		{
			get { return (datafinale); }
			set { datafinale = value; OnPropertyChanged("DataFinale"); }
		}
		Strutturericettive strutturafiltro;
		/// <summary>
		/// Its Id is passed to every provider call. The extra "TUTTE" entry added by the
		/// constructor carries Id 0.
		/// </summary>
		public Strutturericettive StrutturaFiltro
		{
			get { return (strutturafiltro); }
			set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); }
		}
		ObservableCollection<Strutturericettive> listastrutture;
		/// <summary>
		/// Comes from the provider, with a "TUTTE" entry added at the end only when more than one
		/// facility is loaded.
		/// </summary>
		public ObservableCollection<Strutturericettive> ListaStrutture
		{
			get { return (listastrutture); }
			set { listastrutture = value; OnPropertyChanged("ListaStrutture"); }
		}
		ObservableCollection<Servizi> listaservizi;
		/// <summary>
		/// Read when packages are resolved: PreparaArrangiamenti takes codes and descriptions from
		/// here, and the share redistribution takes the dated share table ListaQuote and the
		/// incidence flags.
		/// </summary>
		public ObservableCollection<Servizi> ListaServizi
		{
			get { return (listaservizi); }
			set { listaservizi = value; OnPropertyChanged("ListaServizi"); }
		}
		Servizi serviziofiltro;
		public Servizi ServizioFiltro
		{
			get { return (serviziofiltro); }
			set { serviziofiltro = value; OnPropertyChanged("ServizioFiltro"); }
		}
		ObservableCollection<Reparti> listareparti;
		/// <summary>
		/// The Selezione flag on each entry marks the departments to print, and filters of the form
		/// Id != 0 &amp;&amp; Selezione collect them. IdParent links children to parents, and
		/// TipoProduzione picks the stay department (1) and restaurants (7).
		/// </summary>
		public ObservableCollection<Reparti> ListaReparti
		{
			get { return (listareparti); }
			set { listareparti = value; OnPropertyChanged("ListaReparti"); }
		}
		ObservableCollection<Canali> listacanali;
		/// <summary>
		/// Apart from the loaded channels it also holds the fixed ids 9991 to 9994 and 9999 added
		/// by the constructor. A charge channel that is not in this list is booked as 9999 by
		/// RegistraValoreCanale.
		/// </summary>
		public ObservableCollection<Canali> ListaCanali
		{
			get { return (listacanali); }
			set { listacanali = value; OnPropertyChanged("ListaCanali"); }
		}
		ObservableCollection<StampaReparti> elencoreparti;
		public ObservableCollection<StampaReparti> ElencoReparti
		{
			get { return (elencoreparti); }
			set { elencoreparti = value; OnPropertyChanged("ElencoReparti"); }
		}

		ObservableCollection<Tabelle> listatipistampa;
		/// <summary>
		/// Codes R, C and D select StampaRiepilogo, StampaConfronto and StampaDettaglio in Stampa.
		/// </summary>
		public ObservableCollection<Tabelle> ListaTipiStampa
		{
			get { return (listatipistampa); }
			set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); }
		}
		Tabelle tipostampa;
		public Tabelle TipoStampa
		{
			get { return (tipostampa); }
			set { tipostampa = value; OnPropertyChanged("TipoStampa"); }
		}

		ObservableCollection<Gruppimerce> listagruppimerce;
		/// <summary>
		/// A tree through IdParent, where null marks a top-level group. It is walked upwards when
		/// charges are registered and downwards when rows are printed.
		/// </summary>
		public ObservableCollection<Gruppimerce> ListaGruppiMerce
		{
			get { return (listagruppimerce); }
			set { listagruppimerce = value; OnPropertyChanged("ListaGruppiMerce"); }
		}

		bool swscorporoquote;
		/// <summary>
		/// Moves package shares out of the stay department into the departments configured on
		/// DatiGeneraliHotel. StampaRiepilogo refuses to run when this and swScorporoIVA are both
		/// on.
		/// </summary>
		public bool swScorporoQuote
		{
			get { return (swscorporoquote); }
			set { swscorporoquote = value; OnPropertyChanged(nameof(swScorporoQuote)); }
		}
		bool swescludigruppomerceologico;
		/// <summary>
		/// When on, RegistraGruppiMerce returns at once, so no goods-group breakdown is built. The
		/// FOOD and BEVERAGE rows are also skipped.
		/// </summary>
		public bool swEscludiGruppoMerceologico
		{
			get { return (swescludigruppomerceologico); }
			set { swescludigruppomerceologico = value; OnPropertyChanged(nameof(swEscludiGruppoMerceologico)); }
		}
		bool swescludigruppomerceologicoiilivello;
		/// <summary>
		/// When on, StampaRiepilogo keeps only rows with no goods group or with a top-level goods
		/// group before printing.
		/// </summary>
		public bool swEscludiGruppoMerceologicoIILivello
		{
			get { return (swescludigruppomerceologicoiilivello); }
			set { swescludigruppomerceologicoiilivello = value; OnPropertyChanged(nameof(swEscludiGruppoMerceologicoIILivello)); }
		}

		bool swscorporoiva;
		/// <summary>
		/// Switches the charge source in PreparaDati to CaricaFatturatoScorporo and stops
		/// StampaRiepilogo from calling CaricaPresenzeArrangiamento.
		/// </summary>
		public bool swScorporoIVA
		{
			get { return (swscorporoiva); }
			set { swscorporoiva = value; OnPropertyChanged(nameof(swScorporoIVA)); }
		}
		bool swscorporoivaaddebiti;
		/// <summary>
		/// Passed to CaricaAddebiti. It also makes QuotaScorporo divide each package share by 1.1.
		/// </summary>
		public bool swScorporoIVAAddebiti
		{
			get { return (swscorporoivaaddebiti); }
			set { swscorporoivaaddebiti = value; OnPropertyChanged(nameof(swScorporoIVAAddebiti)); }
		}
		bool swscorporocommissioni;
		/// <summary>
		/// Passed unchanged to both charge-loading calls.
		/// </summary>
		public bool swScorporoCommissioni
		{
			get { return (swscorporocommissioni); }
			set { swscorporocommissioni = value; OnPropertyChanged(nameof(swScorporoCommissioni)); }
		}

		/// <summary>
		/// Loads every lookup list up front, so the filters are ready before any print call. Stampa
		/// and the three report methods assume these lists are not null.
		/// </summary>
		public RiepilogoPeriodoVVM(RiepilogoPeriodoProvider provider)
		{
			this.provider = provider;
			DatiGeneraliHotel = VarieHotel.GetObviTix();
			// The default period is the whole month before the working day. A working day in
			// January gives December of the previous year, because AddMonths crosses the year.
			DataIniziale = DatiGeneraliHotel.DataLavoro.AddMonths(-1);
			DataIniziale = new DateTime(DataIniziale.Year, DataIniziale.Month, 1);
			// One month after the first day, minus one day, is the last day of that month, so
			// months of 28 to 31 days all come out right.
			DataFinale = (DataIniziale.AddMonths(1)).AddDays(-1);
			ListaStrutture = this.provider.CaricaStrutture();
			if (ListaStrutture.Count() > 1)
				ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
			// Defaults to the first loaded facility, not to "TUTTE", which is appended at the end.
			// An empty facility list makes this index access throw.
			StrutturaFiltro = ListaStrutture[0];
			ListaReparti = this.provider.CaricaReparti();
			// A blank department at the top of the list gives the selector an empty choice.
			ListaReparti.Insert(0, new Reparti() { Descrizione = "" });
			ListaServizi = this.provider.CaricaServizi();
			ListaCanali = this.provider.CaricaCanali();

			// Each fixed channel is added only when its id is not already loaded, so an entry
			// coming from the database keeps its own description. The same ids are used by
			// RegistraValoreCanale (9999) and by the share redistribution (9991, 9992).
			if (ListaCanali.FirstOrDefault(z => z.Id == 9999) == null)
				ListaCanali.Add(new Canali() { Id = 9999, Descrizione = "NON DEFINITO", Tipo = "R" });
			if (ListaCanali.FirstOrDefault(z => z.Id == 9991) == null)
				ListaCanali.Add(new Canali() { Id = 9991, Descrizione = "*ALLOGGIATI PENSIONE", Tipo = "R" });
			if (ListaCanali.FirstOrDefault(z => z.Id == 9992) == null)
				ListaCanali.Add(new Canali() { Id = 9992, Descrizione = "*ALLOGGIATI A LA CARTE", Tipo = "R" });
			if (ListaCanali.FirstOrDefault(z => z.Id == 9993) == null)
				ListaCanali.Add(new Canali() { Id = 9993, Descrizione = "*PASSANTI", Tipo = "R" });
			if (ListaCanali.FirstOrDefault(z => z.Id == 9994) == null)
				ListaCanali.Add(new Canali() { Id = 9994, Descrizione = "*EVENTI", Tipo = "R" });

			ListaGruppiMerce = this.provider.CaricaGruppiMerce();

			// Built in code rather than loaded. The first entry, the period summary, is the
			// default.
			ListaTipiStampa = new ObservableCollection<Tabelle>();
			ListaTipiStampa.Add(new Tabelle { Codice = "R", Descrizione = "RIEPILOGO PERIODO" });
			ListaTipiStampa.Add(new Tabelle { Codice = "C", Descrizione = "CONFRONTO PERIODO" });
			ListaTipiStampa.Add(new Tabelle { Codice = "D", Descrizione = "DETTAGLIO REPARTO" });
			TipoStampa = ListaTipiStampa[0];
		}
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		/// <summary>
		/// An empty printer name makes StampaRiepilogo open the preview dialog.
		/// </summary>
		public void Stampa()
        {
			Stampa("",0,false);
        }
		/// <summary>
		/// Only the summary report uses the printer name, number of copies and preview flag. The
		/// other two print types always open a dialog.
		/// </summary>
		public void Stampa(string nomestampante, short numerocopie, bool swanteprima)
		{
			// Rejects a period whose end comes before its start, or whose start IsNullOrZero
			// flags, before any data is loaded.
			if (DataFinale < DataIniziale || datainiziale.IsNullOrZero())
			{
				MessageBox.Show("Impostare correttamente il periodo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
						MessageBoxImage.Error);
				return;
			}
			// The department detail report needs exactly one selected department, because
			// StampaDettaglio takes its header from the first selected one.
			if (TipoStampa.Codice == "D" && ListaReparti.Where(x=> x.Id != 0 && x.Selezione).Count() != 1)
			{
				MessageBox.Show("Impostare un reparto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
						MessageBoxImage.Error);
				return;
			}
			// A code outside R, C and D falls through the switch, and nothing is printed.
			switch (TipoStampa.Codice)
			{
				case "R":
					StampaRiepilogo(nomestampante,numerocopie,swanteprima);
					break;
				case "C":
					StampaConfronto();
					break;
				case "D":
					StampaDettaglio();
					break;
			}
		}

		/// <summary>
		/// Builds the summary in this order: load both periods, merge the previous year into the
		/// current rows, compute percentages, drop empty rows, compute occupancy parameters, filter
		/// goods-group levels, then print.
		/// </summary>
		internal void StampaRiepilogo(string nomestampante, short numerocopie, bool swanteprima)
		{
			// 100 and -100 are the fixed percentages used when only one of the two compared
			// amounts is zero.
			int ValorePercentuale = 100;
			int ValorePercentualeNegativo = ValorePercentuale * -1;

			if (swScorporoIVA && swScorporoQuote)
			{
				MessageBox.Show("Impossibile effettuare lo scorporo quote insieme allo scorporo IVA!", InfoGlobali.TitoloMessaggio,
						MessageBoxButton.OK, MessageBoxImage.Information);
				return;
			}
			// The wait cursor is set only after the switch check, so the early return leaves the
			// cursor unchanged. It is reset to the arrow once the occupancy data is loaded.
			Mouse.OverrideCursor = Cursors.Wait;
			// Sets LivelloAggiuntivo on every goods group before any rows are built.
			PreparaGruppi();
			var listaaddebitiannoprecedente = new ObservableCollection<AddebitiReparto>();
			// AddYears(-1) shifts both ends of the period. A 29 February end becomes 28 February
			// of the previous year.
			DateTime datainizio = DataIniziale.AddYears(-1);
			DateTime datafine = DataFinale.AddYears(-1);
			var elencorepartiannoprecedente = new ObservableCollection<StampaReparti>();
			// The previous-year rows are built exactly as the current ones, and their charge rows
			// are kept in listaaddebitiannoprecedente for the previous-year average revenue.
			PreparaDati(datainizio, datafine, ref listaaddebitiannoprecedente, elencorepartiannoprecedente);
			var listaaddebiti = new ObservableCollection<AddebitiReparto>();
			datainizio = DataIniziale;
			datafine = DataFinale;
			var elencoreparti = new ObservableCollection<StampaReparti>();
			PreparaDati(datainizio, datafine, ref listaaddebiti, elencoreparti);

			if (!swScorporoIVA)  // Non esegue lo scorporo nuovo se Scorporo IVA e` in atto - 08/02/2018
				provider.CaricaPresenzeArrangiamento(StrutturaFiltro.Id, DataIniziale, DataFinale,
					elencoreparti);

			decimal totaleannoprecedente = 0;
			foreach (var itemap in elencorepartiannoprecedente)
			{
				// A previous-year row matches a current row only when department, goods group,
				// package and channel ids are all equal.
				var item = elencoreparti.FirstOrDefault(x => x.IdReparto == itemap.IdReparto && x.IdGruppoMerceologico == itemap.IdGruppoMerceologico &&
					x.IdServizio == itemap.IdServizio && x.IdCanale == itemap.IdCanale);
				// A previous-year row with no current match is copied into the current list, so
				// amounts earned only last year still show up.
				if (item == null)
				{
					item = new StampaReparti();
					item.IdReparto = itemap.IdReparto;
					item.IdCanale = itemap.IdCanale;
					item.IdGruppoMerceologico = itemap.IdGruppoMerceologico;
					item.IdServizio = itemap.IdServizio;
					item.DescrizioneReparto = itemap.DescrizioneReparto;
					item.Livello = itemap.Livello;
					// cerco il progenitore
					if (!item.IdGruppoMerceologico.HasValue)
					{
						// A row without a goods group goes right after the last current row of the
						// same department, or at the end when the department has no row.
						StampaReparti progenitore = elencoreparti.LastOrDefault(x => x.IdReparto == itemap.IdReparto);
						if (progenitore != null)
						{
							var indice = elencoreparti.IndexOf(progenitore);
							elencoreparti.Insert(indice + 1, item);
						}
						else
							elencoreparti.Add(item);
					}
					else
					{
						StampaReparti progenitore = null;
						// Previous-year group rows arrive already indented. TrimStart and
						// Substring(2) remove the leading spaces and the "- " marker, so the row
						// can be indented again below at bridator new level. For example "    - BAR"
						// becomes "BAR".
						item.DescrizioneReparto = item.DescrizioneReparto.TrimStart().Substring(2);
						List<StampaReparti> l = new List<StampaReparti>();
						l.Add(item);
						var gruppomerce = ListaGruppiMerce.First(x => x.Id == item.IdGruppoMerceologico);
						// Walks up the goods-group tree until it finds an ancestor row already
						// printed for the same department, package and channel. Each missing
						// ancestor gets its own header row, and all the new rows are collected in
						// l.
						while(gruppomerce.IdParent != null)
						{
							int? idgruppo = gruppomerce.IdParent;
							progenitore = elencoreparti.LastOrDefault(x => x.IdReparto == itemap.IdReparto && x.IdGruppoMerceologico == idgruppo &&
								x.IdServizio == itemap.IdServizio && x.IdCanale == itemap.IdCanale);
							if (progenitore != null)
								break;
							gruppomerce = ListaGruppiMerce.First(x => x.Id == idgruppo);
							var p = new StampaReparti();
							p.IdReparto = item.IdReparto;
							p.IdGruppoMerceologico = item.IdGruppoMerceologico;
							p.IdCanale = item.IdCanale;
							p.DescrizioneReparto = gruppomerce.Descrizione;
							p.AnnoPrecedente = item.AnnoPrecedente;
							l.Add(p);
						}
						// With no ancestor group row found, the anchor is the channel row of the
						// department. When that row is also missing, a channel header row named
						// from ListaCanali is added to l. The last row of the department is the
						// final fallback.
						if (progenitore == null)
						{
							if (itemap.IdCanale.HasValue)
							{
								progenitore = elencoreparti.LastOrDefault(x => x.IdReparto == itemap.IdReparto && x.IdCanale == itemap.IdCanale);
								if (progenitore == null)
								{
									var r = new StampaReparti();
									r.IdReparto = item.IdReparto;
									r.IdGruppoMerceologico = null;
									r.IdCanale = item.IdCanale;
									r.DescrizioneReparto = ListaCanali.First(x => x.Id == item.IdCanale).Descrizione;
									r.AnnoPrecedente = item.AnnoPrecedente;
									l.Add(r);
								}
							}
							if (progenitore == null)
								progenitore = elencoreparti.LastOrDefault(x => x.IdReparto == itemap.IdReparto);
						}
						// The collected rows are inserted one after another below the anchor, each
						// one level deeper. With the anchor at level 1, the rows get levels 2 and
						// 3, and their prefixes are " - " padded to 6 and 9 characters.
						int livello = progenitore.Livello;
						int indice2 = elencoreparti.IndexOf(progenitore);
						foreach (StampaReparti i in l)
						{
							livello = ++livello;
							i.Livello = livello;
							string trattini = " - ".PadLeft(3 + (i.Livello - 1) * 3);
							i.DescrizioneReparto = trattini + i.DescrizioneReparto;
							elencoreparti.Insert(indice2 + 1, i);
							++indice2;
						}
					}
				}

				// The previous-year total sums only Valore, the top-level column. AnnoPrecedente
				// below adds all six columns, because each row carries bridator amount in the single
				// column that matches bridator level.
				totaleannoprecedente += itemap.Valore.ToDecimal();
				item.AnnoPrecedente = FunzioniNumeriche.AggiungiValore(itemap.Valore, itemap.Valore1);
				item.AnnoPrecedente = FunzioniNumeriche.AggiungiValore(item.AnnoPrecedente, itemap.Valore2);
				item.AnnoPrecedente = FunzioniNumeriche.AggiungiValore(item.AnnoPrecedente, itemap.Valore3);
				item.AnnoPrecedente = FunzioniNumeriche.AggiungiValore(item.AnnoPrecedente, itemap.Valore4);
				item.AnnoPrecedente = FunzioniNumeriche.AggiungiValore(item.AnnoPrecedente, itemap.Valore5);
				// The current total adds all six columns, the same way the previous-year amount is
				// built above.
				decimal? totale = FunzioniNumeriche.AggiungiValore(item.Valore, item.Valore1);
				totale = FunzioniNumeriche.AggiungiValore(totale, item.Valore2);
				totale = FunzioniNumeriche.AggiungiValore(totale, item.Valore3);
				totale = FunzioniNumeriche.AggiungiValore(totale, item.Valore4);
				totale = FunzioniNumeriche.AggiungiValore(totale, item.Valore5);
				// The change is current total * 100 / previous amount - 100. For 150 against 120
				// that is 125 - 100 = 25. Only rows that matched or were copied in this loop get a
				// percentage.
				if (totale.ToDecimal() != 0 && item.AnnoPrecedente.ToDecimal() == 0)
					item.PercentualeAnnoPrecedente = ValorePercentuale;
				else if (totale.ToDecimal() == 0 && item.AnnoPrecedente.ToDecimal() != 0)
					item.PercentualeAnnoPrecedente = ValorePercentualeNegativo;
				else if (totale.ToDecimal() != 0 && item.AnnoPrecedente.ToDecimal() != 0)
					item.PercentualeAnnoPrecedente = Math.Round(totale.ToDecimal() * 100 / item.AnnoPrecedente.ToDecimal(), 2) - 100;
				// Budget percentage is the plain ratio, with no 100 subtracted. For 150 against a
				// budget of 200 that is 75.
				if (totale.ToDecimal() != 0 && item.Budget.ToDecimal() == 0)
					item.PercentualeBudget = ValorePercentuale;
				else if (totale.ToDecimal() == 0 && item.Budget.ToDecimal() != 0)
					item.PercentualeBudget = ValorePercentualeNegativo;
				else if (totale.ToDecimal() != 0 && item.Budget.ToDecimal() != 0)
					item.PercentualeBudget = Math.Round(totale.ToDecimal() * 100 / item.Budget.ToDecimal(), 2);
				// Residual budget is budget minus current total. For 200 - 150 it is 50, and it is
				// set only when a budget exists.
				if (item.Budget.IsNullOrZero() == false)
					item.ResiduoBudget = FunzioniNumeriche.SottraiValore(item.Budget, totale);
			}

			// Pulisco righe dove riga 0, 1, 2, ... sono tutte 0
			elencoreparti = new ObservableCollection<StampaReparti>(elencoreparti.Where(x => !(
				x.Valore.IsNullOrZero()
				&& x.Valore1.IsNullOrZero()
				&& x.Valore2.IsNullOrZero()
				&& x.Valore3.IsNullOrZero()
				&& x.Valore4.IsNullOrZero()
				&& x.Valore5.IsNullOrZero()
				&& x.AnnoPrecedente.IsNullOrZero()) || !x.Budget.IsNullOrZero()));

			// Occupancy for the same facility, once for the chosen period and once shifted back
			// one year.
			DatiOccupazione occupazione = provider.CaricaOccupazione(StrutturaFiltro.Id, DataIniziale, DataFinale);
			DatiOccupazione occupazioneap = provider.CaricaOccupazione(StrutturaFiltro.Id, DataIniziale.AddYears(-1), DataFinale.AddYears(-1));
			Mouse.OverrideCursor = Cursors.Arrow;
			// Each ParametriReport pairs a Nome, which the report layout refers to, with an
			// already formatted text value.
			List<ParametriReport> lpr = new List<ParametriReport>();
				ParametriReport par = new ParametriReport();
				par.Nome = "Intestazione1";
				par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "Intestazione2";
				par.Valore = "Riepilogo periodo dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "TotaleAnnoPrecedente";
				par.Valore = totaleannoprecedente.ToString("######0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PercentualeAnnoPrecedente";
				// Only top-level department rows carry an amount in Valore, so this sums the
				// current totals of the top departments. The parameter stays unset when either
				// side is zero.
				var perc1 = elencoreparti.Where(z=> z.IdGruppoMerceologico == null).Sum(z => z.Valore);
				if (!perc1.IsNullOrZero() && !totaleannoprecedente.IsNullOrZero())
						par.Valore = (Math.Round(perc1.ToDecimal() * 100 / totaleannoprecedente,2) - 100).ToString("#0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "TotaleCamere";
				par.Valore = occupazione.TotaleCamere.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereChiuse";
				par.Valore = occupazione.CamereChiuse.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereDisponibili";
				// Available rooms are total minus closed minus occupied. For 50 rooms, 5 closed
				// and 30 occupied that gives 15.
				int disponibili = (occupazione.TotaleCamere - occupazione.CamereChiuse - occupazione.CamereOccupate);
				par.Valore = disponibili.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereOccupate";
				par.Valore = occupazione.CamereOccupate.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PercentualeOccupazione";
				decimal perc = 0;
				// Occupancy is worked out over rooms not closed. For 30 occupied out of 50, with 5
				// closed, that is 30 * 100 / 45 = 66.67, and 60.00 when the licence value counts
				// all 50 rooms.
				int camereocc = occupazione.TotaleCamere - occupazione.CamereChiuse;
				if (InfoGlobali.LicenzaUso == "1023") // Con questa licenza d'uso non considera le camere chiuse
					camereocc = occupazione.TotaleCamere;
				if (camereocc > 0)
					perc = (decimal)(occupazione.CamereOccupate * 100) / camereocc;
				par.Valore = perc.ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "Presenze";
				par.Valore = occupazione.Presenze.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "Arrivi";
				par.Valore = occupazione.Arrivi.ToString("####0");
				lpr.Add(par);
				// Average stay is presences divided by arrivals, rounded to 2 decimals. 90
				// presences over 40 arrivals gives 2.25, and zero arrivals gives 0.
				decimal permanenzamedia = 0;
				if (occupazione.Arrivi != 0)
					permanenzamedia = FunzioniNumeriche.Arrotonda(occupazione.Presenze / (decimal)occupazione.Arrivi, 2);
				par = new ParametriReport();
				par.Nome = "PermanenzaMedia";
				par.Valore = permanenzamedia.ToString("##0.00");
				lpr.Add(par);
				// The stay department is the first department with TipoProduzione 1. First throws
				// when none exists.
				int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
				decimal ricmedio = 0;
				decimal revpar = 0;
				// An empty AddebitiReparto stands in for a missing stay row, so the flagged
				// departments below are still added.
				AddebitiReparto addebitireparto = listaaddebiti.FirstOrDefault(x => x.IdReparto == idsoggiorno);
				if (addebitireparto == null)
					addebitireparto = new AddebitiReparto();
				decimal addebiti = addebitireparto.Valore;
				// Adds the department-level rows (no channel) of every department flagged
				// swRicavoMedioSoggiorno to the stay amount.
				var list = listaaddebiti.Join(ListaReparti, ar => ar.IdReparto, rep => rep.Id, (ar, rep) => new { ar, rep })
					.Where(e => e.ar.IdCanale.IsNullOrZero() && e.rep.swRicavoMedioSoggiorno == true)
					.Select(e => e.ar);
				foreach (var e in list)
					addebiti += e.Valore;
				// Average revenue divides by occupied rooms and RevPAR by rooms not closed. 9000
				// over 30 occupied and 45 open rooms gives 300.00 and 200.00.
				if (addebiti != 0 && occupazione.CamereOccupate != 0)
				{
					ricmedio = FunzioniNumeriche.Arrotonda(addebiti / occupazione.CamereOccupate, 2);
					revpar = FunzioniNumeriche.Arrotonda(addebiti / (occupazione.TotaleCamere - occupazione.CamereChiuse), 2);
				}
				par = new ParametriReport();
				par.Nome = "RicavoMedio";
				par.Valore = ricmedio.ToString("####0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "RevPAR";
				par.Valore = revpar.ToString("####0.00");
				lpr.Add(par);

				par = new ParametriReport();
				par.Nome = "TotaleCamereAP";
				par.Valore = occupazioneap.TotaleCamere.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereChiuseAP";
				par.Valore = occupazioneap.CamereChiuse.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereDisponibiliAP";
				disponibili = (occupazioneap.TotaleCamere - occupazioneap.CamereChiuse - occupazioneap.CamereOccupate);
				par.Valore = disponibili.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereOccupateAP";
				par.Valore = occupazioneap.CamereOccupate.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PercentualeOccupazioneAP";
				perc = 0;
				camereocc = occupazioneap.TotaleCamere - occupazioneap.CamereChiuse;
				if (InfoGlobali.LicenzaUso == "1023") // Con questa licenza d'uso non considera le camere chiuse
					camereocc = occupazioneap.TotaleCamere;
				if (camereocc > 0)
					perc = (decimal)(occupazioneap.CamereOccupate * 100) / camereocc;
				par.Valore = perc.ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PresenzeAP";
				par.Valore = occupazioneap.Presenze.ToString("####0");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "ArriviAP";
				par.Valore = occupazioneap.Arrivi.ToString("####0");
				lpr.Add(par);
				decimal permanenzamediaap = 0;
				if (occupazioneap.Arrivi != 0)
					permanenzamediaap = FunzioniNumeriche.Arrotonda(occupazioneap.Presenze / (decimal)occupazioneap.Arrivi, 2);
				par = new ParametriReport();
				par.Nome = "PermanenzaMediaAP";
				par.Valore = permanenzamediaap.ToString("##0.00");
				lpr.Add(par);

				decimal ricmedioap = 0;
				decimal revparap = 0;
				AddebitiReparto addebitirepartoap = listaaddebitiannoprecedente.FirstOrDefault(x => x.IdReparto == idsoggiorno);
				if (addebitirepartoap != null)
				{
					decimal addebitiap = addebitirepartoap.Valore;
					var listap = listaaddebitiannoprecedente.Join(ListaReparti, ar => ar.IdReparto, rep => rep.Id, (ar, rep) => new { ar, rep })
						.Where(e => e.ar.IdCanale.IsNullOrZero() && e.rep.swRicavoMedioSoggiorno == true)
						.Select(e => e.ar);
					foreach (var e in listap)
						addebitiap += e.Valore;
					if (addebitiap != 0 && occupazioneap.CamereOccupate != 0)
					{
						ricmedioap = FunzioniNumeriche.Arrotonda(addebitiap / occupazioneap.CamereOccupate, 2);
						revparap = FunzioniNumeriche.Arrotonda(addebitiap / (occupazioneap.TotaleCamere - occupazioneap.CamereChiuse), 2);
					}
				}
				par = new ParametriReport();
				par.Nome = "RicavoMedioAP";
				par.Valore = ricmedioap.ToString("####0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "RevPARAP";
				par.Valore = revparap.ToString("####0.00");
				lpr.Add(par);

				// Each DP parameter is the percentage change from the previous year worked out by
				// RestituisciDifferenza.
				par = new ParametriReport();
				par.Nome = "TotaleCamereDP";
				par.Valore = RestituisciDifferenza(occupazione.TotaleCamere,occupazioneap.TotaleCamere).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereChiuseDP";
				par.Valore = RestituisciDifferenza(occupazione.CamereChiuse, occupazioneap.CamereChiuse).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereDisponibiliDP";
				par.Valore = RestituisciDifferenza(occupazione.TotaleCamere - occupazione.CamereChiuse - occupazione.CamereOccupate,
					occupazioneap.TotaleCamere - occupazioneap.CamereChiuse - occupazioneap.CamereOccupate).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "CamereOccupateDP";
				par.Valore = RestituisciDifferenza(occupazione.CamereOccupate, occupazioneap.CamereOccupate).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PercentualeOccupazioneDP";
				// Both occupancy percentages for the change are recomputed here over rooms not
				// closed, whatever the licence value.
				decimal percDP = 0;
				if ((occupazione.TotaleCamere  - occupazione.CamereChiuse) > 0)
					percDP = (decimal)(occupazione.CamereOccupate * 100) / (occupazione.TotaleCamere - occupazione.CamereChiuse);
				decimal percAP = 0;
				if ((occupazioneap.TotaleCamere  - occupazioneap.CamereChiuse) > 0)
					percAP = (decimal)(occupazioneap.CamereOccupate * 100) / (occupazioneap.TotaleCamere - occupazioneap.CamereChiuse);
				par.Valore = RestituisciDifferenza(percDP, percAP).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PresenzeDP";
				par.Valore = RestituisciDifferenza(occupazione.Presenze, occupazioneap.Presenze).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "ArriviDP";
				par.Valore = RestituisciDifferenza(occupazione.Arrivi, occupazioneap.Arrivi).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "PermanenzaMediaDP";
				par.Valore = RestituisciDifferenza(permanenzamedia, permanenzamediaap).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "RicavoMedioDP";
				par.Valore = RestituisciDifferenza(ricmedio, ricmedioap).ToString("##0.00");
				lpr.Add(par);
				par = new ParametriReport();
				par.Nome = "RevPARDP";
				par.Valore = RestituisciDifferenza(revpar, revparap).ToString("##0.00");
				lpr.Add(par);

			// With second-level exclusion on, only rows with no goods group, or with a group whose
			// IdParent is null, are kept. A group id not found in ListaGruppiMerce drops the row.
			ObservableCollection<StampaReparti> controllo2 = new ObservableCollection<StampaReparti>();
			if(swEscludiGruppoMerceologicoIILivello)
            {
				foreach(var item in elencoreparti)
                {
					var gruppo = ListaGruppiMerce.FirstOrDefault(x => x.Id == item.IdGruppoMerceologico);
					if(item.IdGruppoMerceologico == null || (gruppo != null && gruppo.IdParent == null))
						controllo2.Add(item);
				}
            } else
            {
				controllo2 = new ObservableCollection<StampaReparti>(elencoreparti);
            }

			// The report gets a single data source, the filtered row list, together with the
			// parameter list.
			List<object> lcg = new List<object>();
			lcg.Add(controllo2);
			ElsatixRepo vistastampa = new ElsatixRepo("RiepilogoPeriodo", lcg, "RiepilogoPeriodo.rdlc", lpr, true);
			// With a printer name, the preview flag chooses between the dialog and a direct print
			// with the given number of copies. Without one, the dialog is always shown.
			if (!string.IsNullOrEmpty(nomestampante))
			{
				if (swanteprima)
				{
					vistastampa.ShowDialog();
				}
				else
				{
					vistastampa.NomeStampante = nomestampante;
					vistastampa.NumeroCopie = numerocopie;
					vistastampa.StampaDiretta(false);
				}
			}
			else
			{
				vistastampa.ShowDialog();
			}
		}

		/// <summary>
		/// Converts both counts to decimal so that integer and decimal comparisons share the same
		/// rules.
		/// </summary>
		private decimal RestituisciDifferenza(int valore, int valoreap)
        {
			return RestituisciDifferenza((decimal)valore, (decimal)valoreap);
        }
		/// <summary>
		/// The result is the percentage change, or 100 / -100 when only one side is zero, or 0 when
		/// both are. 110 against 100 gives 10.00, and 0 against 50 gives -100.
		/// </summary>
		private decimal RestituisciDifferenza(decimal valore, decimal valoreap)
        {
			decimal result = 0;
			if (valore != 0 && valoreap == 0)
				result = 100;
			else if (valore == 0 && valoreap != 0)
				result = -100;
			else if (valore != 0 && valoreap != 0)
				result = Math.Round(valore * 100 / valoreap, 2) - 100;
			return (result);
		}

		/// <summary>
		/// Fills listaaddebitireparto with one AddebitiReparto per department (no channel) and per
		/// department and channel. It then appends the indented StampaReparti rows for all
		/// top-level departments to elencoreparti.
		/// </summary>
		private void PreparaDati(DateTime datainizio, DateTime datafine, ref ObservableCollection<AddebitiReparto> listaaddebitireparto,
			ObservableCollection<StampaReparti> elencoreparti)
		{
			// Only selected departments other than Id 0 are sent to the provider.
			var reparti =
				new ObservableCollection<Reparti>(ListaReparti.Where(x => x.Id != 0 && x.Selezione));
			ObservableCollection<Addebiti> listaaddebiti;
			if (swScorporoIVA)
				listaaddebiti = provider.CaricaFatturatoScorporo(StrutturaFiltro.Id, datainizio, datafine, reparti, swScorporoCommissioni);
			else
				listaaddebiti =
							provider.CaricaAddebiti(StrutturaFiltro.Id, datainizio, datafine, reparti, swScorporoIVAAddebiti, swScorporoCommissioni);

			// dovrò raggruppare per reparto
			var reparticoinvolti = listaaddebiti.GroupBy(z => z.IdReparto).Select(g => g.First()).ToList();
			// Marks departments whose channel breakdown is printed. A department is marked when it
			// has at least one charge with a channel and the channel of bridator first charge is found
			// in ListaCanali.
			Dictionary<int, bool> reparticonalfinaledicorso = new Dictionary<int, bool>();
			foreach (var record in reparticoinvolti)
			{
				var addebitirep = listaaddebiti.Where(z => z.IdReparto == record.IdReparto && z.CanaleAddebito.HasValue).ToList();
				foreach (var addebitorep in addebitirep)
				{
					if (ListaCanali.FirstOrDefault(z => z.Id == record.CanaleAddebito) != null)
					{
						if (!reparticonalfinaledicorso.ContainsKey(record.IdReparto))
							reparticonalfinaledicorso.Add(record.IdReparto, true);
					}
				}
			}

			foreach (var itemaddebito in listaaddebiti)
			{
				// Every charge counts on bridator own department, on bridator channel row when the
				// department is marked, and on every parent department with the same amount.
				RegistraValore(itemaddebito.IdReparto, itemaddebito, listaaddebitireparto);

				if (reparticonalfinaledicorso.ContainsKey(itemaddebito.IdReparto) && reparticonalfinaledicorso[itemaddebito.IdReparto] == true)
					RegistraValoreCanale(itemaddebito.IdReparto, itemaddebito, listaaddebitireparto);

				// Walks up the department tree, adding the charge to each ancestor, until IdParent
				// is null or zero. First throws when a parent is missing from ListaReparti.
				var reparto = ListaReparti.First(x => x.Id == itemaddebito.IdReparto);
				while (!reparto.IdParent.IsNullOrZero())
				{
					RegistraValore(reparto.IdParent.Value, itemaddebito, listaaddebitireparto);
					reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
				}

			}

			// Scorporo quote arrangiamenti
			if (swScorporoQuote)
			{
				// The stay department is resolved again here, because package values are taken out
				// of its row.
				int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
				// Returns presences per day and package, with the number of guests, used to
				// compute the share amounts.
				var presenzearrangiamenti = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, datainizio, datafine);
				foreach (var item in presenzearrangiamenti)
				{
					// Packages that are unknown or have no shares are skipped.
					var infoarrangiamento = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
					if (infoarrangiamento == null || infoarrangiamento.ListaQuote.Count() == 0)
						continue;
					// Takes the share in force on the presence day: the latest DataDecorrenza not
					// after it. With shares starting on day 1 and day 10, a presence on day 12
					// uses the day 10 share.
					var quoterif = infoarrangiamento.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
					if (quoterif == null)
						continue;
					// Index 0 holds the total of the four shares and indexes 1 to 4 hold each
					// department share. The b and bev arrays hold the food and beverage split,
					// which is filled only when both the share and bridator beverage part are non-zero.
					decimal[] totaliquote = new decimal[5];
					decimal[] totaliquotab = new decimal[5];
					decimal[] totaliquotabev = new decimal[5];
					// The per-guest share times the guests. A share of 30 for 2 guests is 60, or
					// 54.54 when QuotaScorporo strips VAT.
					totaliquote[1] = QuotaScorporo(quoterif.QuotaReparto01).ToDecimal() * item.NumeroOspiti;
					if (!quoterif.QuotaReparto01.IsNullOrZero() && !quoterif.QuotaBeverageReparto01.IsNullOrZero())
					{
						// Food is the department share minus bridator beverage part. For example 30 - 8
						// = 22 per guest.
						totaliquotab[1] = QuotaScorporo(quoterif.QuotaReparto01 - quoterif.QuotaBeverageReparto01).ToDecimal() * item.NumeroOspiti;
						totaliquotabev[1] = QuotaScorporo(quoterif.QuotaBeverageReparto01).ToDecimal() * item.NumeroOspiti;
					}

					totaliquote[2] = QuotaScorporo(quoterif.QuotaReparto02).ToDecimal() * item.NumeroOspiti;
					if (!quoterif.QuotaReparto02.IsNullOrZero() && !quoterif.QuotaBeverageReparto02.IsNullOrZero())
					{
						totaliquotab[2] = QuotaScorporo(quoterif.QuotaReparto02 - quoterif.QuotaBeverageReparto02).ToDecimal() * item.NumeroOspiti;
						totaliquotabev[2] = QuotaScorporo(quoterif.QuotaBeverageReparto02).ToDecimal() * item.NumeroOspiti;
					}

					totaliquote[3] = QuotaScorporo(quoterif.QuotaReparto03).ToDecimal() * item.NumeroOspiti;
					if (!quoterif.QuotaReparto03.IsNullOrZero() && !quoterif.QuotaBeverageReparto03.IsNullOrZero())
					{
						totaliquotab[3] = QuotaScorporo(quoterif.QuotaReparto03 - quoterif.QuotaBeverageReparto03).ToDecimal() * item.NumeroOspiti;
						totaliquotabev[3] = QuotaScorporo(quoterif.QuotaBeverageReparto03).ToDecimal() * item.NumeroOspiti;
					}

					totaliquote[4] = QuotaScorporo(quoterif.QuotaReparto04).ToDecimal() * item.NumeroOspiti;
					if (!quoterif.QuotaReparto04.IsNullOrZero() && !quoterif.QuotaBeverageReparto04.IsNullOrZero())
					{
						totaliquotab[4] = QuotaScorporo(quoterif.QuotaReparto04 - quoterif.QuotaBeverageReparto04).ToDecimal() * item.NumeroOspiti;
						totaliquotabev[4] = QuotaScorporo(quoterif.QuotaBeverageReparto04).ToDecimal() * item.NumeroOspiti;
					}

					// The four shares together form the amount taken out of the stay department.
					totaliquote[0] = totaliquote[1] + totaliquote[2] + totaliquote[3] + totaliquote[4];

					// The package value is moved out of the stay department, bridator package row and
					// every parent department. Below, it is added to the departments mapped by
					// IdRepartoQuota1..4. This path requires a stay row to exist in
					// listaaddebitireparto.
					if (totaliquote[0] != 0)
					{
						// RIDUCO QUOTA IN SOGGIORNO DEL VALORE DELL'ARRANGIAMENTO:
						var soggiorno = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
						soggiorno.Valore -= totaliquote[0];
						// The package entry of the stay row is reduced by the same total. When it
						// is missing, a new entry is added that starts at zero and so holds the
						// negative amount.
						bool swArrangiamentoPresente = false;
						foreach (AddebitiArrangiamenti arr in soggiorno.ListaArrangiamenti)
						{
							if (arr.IdServizi == item.IdArrangiamento)
							{
								arr.Valore -= totaliquote[0];
								swArrangiamentoPresente = true;
							}
						}

						if (!swArrangiamentoPresente)// NECESSITA INSERIMENTO ARRANGIAMENTO
						{
							AddebitiArrangiamenti newa = new AddebitiArrangiamenti();
							newa.IdServizi = item.IdArrangiamento;
							newa.Valore -= totaliquote[0];
							soggiorno.ListaArrangiamenti.Add(newa);
						}

						// RIDUPLICO PER CANALE 13
						if(InfoGlobali.LicenzaUso=="862")
                        {
							int? idcanale = 13;
							var canale13 = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno &&
								x.IdCanale == idcanale);
							canale13.Valore -= totaliquote[0];
						}

						// Every ancestor of the stay department is reduced too, so parent totals
						// stay equal to the sum of their children.
						var reparto = ListaReparti.First(x => x.Id == idsoggiorno);
						while (!reparto.IdParent.IsNullOrZero())
						{
							var ap = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
							ap.Valore -= totaliquote[0];
							reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
						}

						// Reads IdRepartoQuota1 to IdRepartoQuota4 by name through reflection. A
						// share is moved only when it is non-zero and a target department is
						// configured.
						for (int x = 1; x <= 4; x++)
						{
							int idreparto = Convert.ToInt16(DatiGeneraliHotel.GetType().GetProperty("IdRepartoQuota" + x.ToString()).GetValue(DatiGeneraliHotel, null));
							if (totaliquote[x] != 0 && idreparto != 0)
							{
								reparto = ListaReparti.First(r => r.Id == idreparto);
								int? idcanale = null;
								// Restaurant shares are booked on the fixed channel 9991 when any
								// dining-room incidence flag is set on the package, and on 9992
								// otherwise.
								if (reparto.TipoProduzione == 7) // Ristoranti
								{
									if (infoarrangiamento.htlswIncidenzaSalaBreakfast == true || infoarrangiamento.htlswIncidenzaSalaLunch == true || infoarrangiamento.htlswIncidenzaSalaDinner == true)
										idcanale = 9991;
									else
										idcanale = 9992;
								}
								// With idcanale null this finds or creates the department-level
								// row of the target.
								var record = listaaddebitireparto.FirstOrDefault(z => z.IdReparto == idreparto && z.IdCanale == idcanale);
								if (record == null)
								{
									record = new AddebitiReparto();
									record.IdReparto = idreparto;
									record.IdCanale = idcanale;
									record.ListaArrangiamenti = new ObservableCollection<AddebitiArrangiamenti>();
									listaaddebitireparto.Add(record);
								}

								record.Valore += totaliquote[x];
								record.ValoreFood += totaliquotab[x];
								record.ValoreBeverage += totaliquotabev[x];

								// A share booked on a channel row is also added to a department
								// row, so the department total follows bridator channels.
								if (idcanale != null)
								{
									record = listaaddebitireparto.FirstOrDefault(z => z.IdReparto == idreparto);
									if (record == null)
									{
										record = new AddebitiReparto();
										record.IdReparto = idreparto;
										record.ListaArrangiamenti = new ObservableCollection<AddebitiArrangiamenti>();
										listaaddebitireparto.Add(record);
									}

									record.Valore += totaliquote[x];
								}

								// The share is also added to each ancestor of the target
								// department, creating any missing ancestor row.
								while (!reparto.IdParent.IsNullOrZero())
								{
									record = listaaddebitireparto.FirstOrDefault(z => z.IdReparto == reparto.IdParent);
									if (record == null)
									{
										record = new AddebitiReparto();
										record.IdReparto = reparto.IdParent.Value;
										record.ListaArrangiamenti = new ObservableCollection<AddebitiArrangiamenti>();
										listaaddebitireparto.Add(record);
									}
									record.Valore += totaliquote[x];
									reparto = ListaReparti.First(r => r.Id == reparto.IdParent);
								}
							}
						}
					}
				}
			}
			// Only top-level departments, with IdParent null, are started here, in description
			// order. Their descendants are added by treelenco.
			foreach (var item in ListaReparti.Where(x => !x.IdParent.HasValue).OrderBy(o => o.Descrizione))
			{
				// Distinta reparti/servizi: 
				if (item.TipoProduzione == 4 || item.TipoProduzione == 5 || item.TipoProduzione == 6)
					continue;
				// Skips the blank entry that the constructor put at the head of ListaReparti.
				if (item.Id == 0)
					continue;
				// The top-level row keeps its amount in Valore, the column that the previous-year
				// total and the parameter sum read.
				StampaReparti sr = new StampaReparti();
				sr.IdReparto = item.Id;
				sr.DescrizioneReparto = item.Descrizione;
				elencoreparti.Add(sr);
				var reparto = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && !x.IdCanale.HasValue);
				if (reparto != null)
				{
					sr.Valore = reparto.Valore;
					// Goods groups are printed directly under the department only when it has no
					// channel rows. Otherwise PreparaCanali prints them under each channel.
					if (reparto.ListaGruppi != null && reparto.ListaGruppi.Count() != 0)
 						if (listaaddebitireparto.Where(x => x.IdReparto == item.Id && x.IdCanale.HasValue).Count() == 0)
							AggiungiStampaGruppi(item.Id, reparto.ListaGruppi, 0, elencoreparti);
				}
				if (reparto != null && reparto.ListaArrangiamenti != null)
					PreparaArrangiamenti(item.Id, 1, listaaddebitireparto, elencoreparti);
				if(!swEscludiGruppoMerceologico)
					if (reparto != null && reparto.ValoreBeverage != 0)
						SuddividiQuote(item.Id, 2, listaaddebitireparto, elencoreparti);
				// Packages, then food and beverage, then channels, then child departments: this
				// order fixes the row sequence in the report.
				PreparaCanali(item.Id, 1, listaaddebitireparto, elencoreparti);
				treelenco(item.Id, 1, listaaddebitireparto, elencoreparti);
			}
		}
		/// <summary>
		/// Without VAT removal the share is returned unchanged. With it, 30 / 1.1 = 27.2727, times
		/// 100, rounded by Arrotonda to 2727, then divided by 100 gives 27.27.
		/// </summary>
		decimal? QuotaScorporo(decimal? quota)
        {
			decimal? quotaop = quota;
			if(quota != null && swScorporoIVAAddebiti==true)
            {
				decimal ivascorporo = (decimal)1.1;
				decimal iva = (FunzioniNumeriche.Arrotonda((quota.Value / ivascorporo) * 100, 0) / 100);
				quotaop = iva;
			}
			return (quotaop);
        }
		/// <summary>
		/// Adds one row for each top-level goods group present in lag, in description order and one
		/// level below livello, then recurses into its children.
		/// </summary>
		private void AggiungiStampaGruppi(int idreparto, ObservableCollection<AddebitiGruppimerce> lag, int livello, ObservableCollection<StampaReparti> elencoreparti)
		{
			var controllo = ListaGruppiMerce.Where(x => x.IdParent == null).OrderBy(o => o.Descrizione);
			foreach (var item in controllo)
			{
				var addgruppo = lag.FirstOrDefault(x => x.IdGruppiMerce == item.Id);
				if (addgruppo != null)
				{
					StampaReparti sr = new StampaReparti();
					sr.IdReparto = idreparto;
					sr.IdGruppoMerceologico = item.Id;
					sr.Livello = livello + 1;
					string trattini = " - ".PadLeft(3 + (sr.Livello - 1) * 3);
					sr.DescrizioneReparto = trattini + item.Descrizione;
					// The amount goes into the column for bridator level, capped at Valore5. Level 2
					// uses Valore2 and level 7 uses Valore5. Top-level department rows use Valore.
					var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
					sr.GetType().GetProperty(col).SetValue(sr, addgruppo.Valore, null);
					elencoreparti.Add(sr);
					treelencostampagruppi(idreparto, item.Id, sr.Livello + 1, elencoreparti, lag);
				}
			}
		}
		/// <summary>
		/// The amounts read from lag already include every descendant, because RegistraGruppiMerce
		/// adds each charge to all ancestors. Recursion stops at groups with no children in lag.
		/// </summary>
		private void treelencostampagruppi(int idreparto, int idparent, int livello, ObservableCollection<StampaReparti> elencoreparti, ObservableCollection<AddebitiGruppimerce> lag)
		{
			string trattini = " - ".PadLeft(3 + (livello - 1) * 3);
			var controllo = ListaGruppiMerce.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);
			foreach (var item in controllo)
			{
				var addgruppo = lag.FirstOrDefault(x => x.IdGruppiMerce == item.Id);
				if (addgruppo != null)
				{
					StampaReparti sr = new StampaReparti();
					sr.IdReparto = idreparto;
					sr.IdGruppoMerceologico = item.Id;
					sr.DescrizioneReparto = trattini + item.Descrizione;
					sr.Livello = livello;
					elencoreparti.Add(sr);
					var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
					sr.GetType().GetProperty(col).SetValue(sr, addgruppo.Valore, null);
					treelencostampagruppi(idreparto, item.Id, sr.Livello + 1, elencoreparti, lag);
				}
			}
		}
		/// <summary>
		/// Adds one row per package entry of the department-level row, labelled with the package
		/// code and description. First throws when that row is missing. Package rows carry
		/// IdServizio and no IdReparto.
		/// </summary>
		private void PreparaArrangiamenti(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
		{
			string trattini = " - ".PadLeft(3 + (livello - 1) * 3);
			// With this licence value the package rows are indented by three more spaces and
			// placed one level deeper.
			if (InfoGlobali.LicenzaUso == "862")
				trattini = "   " + trattini;
			var reparto = listaaddebitireparto.First(x => x.IdReparto == idreparto && !x.IdCanale.HasValue);
			foreach (AddebitiArrangiamenti arr in reparto.ListaArrangiamenti)
			{
				Servizi item = ListaServizi.FirstOrDefault(x => x.Id == arr.IdServizi);
				if (item != null)
				{
					StampaReparti sr = new StampaReparti();
					sr.IdServizio = item.Id;
					sr.DescrizioneReparto = trattini + item.Codice + " " + item.Descrizione;
					sr.Livello = livello;
					if (InfoGlobali.LicenzaUso == "862")
						sr.Livello += 1;
					var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
					sr.GetType().GetProperty(col).SetValue(sr, arr.Valore, null);
					elencoreparti.Add(sr);
				}
			}
		}
		/// <summary>
		/// Adds a FOOD row and a BEVERAGE row for the department. Only the share redistribution
		/// fills ValoreFood and ValoreBeverage.
		/// </summary>
		private void SuddividiQuote(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
		{
			string trattini = " - ".PadLeft(3 + (livello - 1) * 3);
			var reparto = listaaddebitireparto.First(x => x.IdReparto == idreparto && !x.IdCanale.HasValue);
			var repartoin = ListaReparti.FirstOrDefault(x => x.Id == idreparto);
			if (repartoin != null)
			{
				StampaReparti sr = new StampaReparti();
				sr.DescrizioneReparto = trattini + repartoin.Descrizione + " FOOD";
				sr.Livello = livello;
				var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
				sr.GetType().GetProperty(col).SetValue(sr, reparto.ValoreFood, null);
				elencoreparti.Add(sr);

				sr = new StampaReparti();
				sr.DescrizioneReparto = trattini + repartoin.Descrizione + " BEVERAGE";
				sr.Livello = livello;
				col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
				sr.GetType().GetProperty(col).SetValue(sr, reparto.ValoreBeverage, null);
				elencoreparti.Add(sr);
			}
		}
		/// <summary>
		/// Adds one row per channel row of the department whose channel is in ListaCanali, with its
		/// goods groups below it. Nothing is added when the department has no department-level row.
		/// </summary>
		private void PreparaCanali(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
		{
			var reparto = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && !x.IdCanale.HasValue);
			if (reparto == null)
				return;
			string trattini = " - ".PadLeft(3 + (livello - 1) * 3);
			decimal tot = 0;
			var controllo = listaaddebitireparto.Where(x => x.IdReparto == idreparto && x.IdCanale.HasValue);
			foreach (var arc in controllo)
			{
				var linkcanale = ListaCanali.FirstOrDefault(x => x.Id == arc.IdCanale);
				if (linkcanale != null)
				{
					StampaReparti sr = new StampaReparti();
					sr.IdReparto = idreparto;
					sr.IdCanale = linkcanale.Id;
					sr.DescrizioneReparto = trattini + linkcanale.Descrizione;
					sr.Livello = livello;
					var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
					sr.GetType().GetProperty(col).SetValue(sr, arc.Valore, null);
					elencoreparti.Add(sr);
					tot += arc.Valore;
					if (arc.ListaGruppi != null)
						AggiungiStampaGruppi(idreparto, arc.ListaGruppi, livello, elencoreparti);
				}
			}
			// When the channels do not add up to the department total, the difference gets its own
			// row. For 1000 against channels worth 700 that is a row of 300. A zero channel total
			// adds no row.
			if (tot != reparto.Valore && tot != 0)
			{
				tot = reparto.Valore - tot;
				StampaReparti sr = new StampaReparti();
				sr.IdReparto = idreparto;
				sr.IdCanale = 0;
				sr.DescrizioneReparto = trattini + "NON DEFINITO";
				// With this licence value the remainder row is labelled "CLIENTI IN HOUSE" instead
				// of "NON DEFINITO".
				if (InfoGlobali.LicenzaUso == "723")
					sr.DescrizioneReparto = trattini + "CLIENTI IN HOUSE";
				sr.Livello = livello;
				var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
				sr.GetType().GetProperty(col).SetValue(sr, tot, null);
				elencoreparti.Add(sr);
				// Under the remainder row, the goods groups of the department-level row are listed
				// again.
				foreach (var arc in listaaddebitireparto.Where(x => x.IdReparto == idreparto && !x.IdCanale.HasValue))
				{
					if (arc.ListaGruppi != null)
						AggiungiStampaGruppi(idreparto, arc.ListaGruppi, livello, elencoreparti);
				}
			}
		}
		/// <summary>
		/// Adds each child department in description order, followed by bridator channels, packages and
		/// food/beverage split. It then recurses one level deeper.
		/// </summary>
		private void treelenco(int? idparent, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
		{
			// The prefix is " - " padded by three spaces for each level past the first, so level 2
			// gives "    - ".
			string trattini = " - ".PadLeft(3 + (livello - 1) * 3);
			var controllo = ListaReparti.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);
			foreach (var item in controllo)
			{
				StampaReparti sr = new StampaReparti();
				sr.IdReparto = item.Id;
				sr.DescrizioneReparto = trattini + item.Descrizione;
				sr.Livello = livello;
				elencoreparti.Add(sr);
				var reparto = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && !x.IdCanale.HasValue);
				if (reparto != null)
				{
					var col = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
					sr.GetType().GetProperty(col).SetValue(sr, reparto.Valore, null);
					if (reparto.ListaGruppi != null && reparto.ListaGruppi.Count() != 0)
						if (listaaddebitireparto.Where(x => x.IdReparto == item.Id && x.IdCanale.HasValue).Count() == 0)
							AggiungiStampaGruppi(item.Id, reparto.ListaGruppi, livello, elencoreparti);
				}
				// Under child departments, channels come before packages, unlike top-level
				// departments.
				PreparaCanali(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
				if (reparto != null && reparto.ListaArrangiamenti != null)
					PreparaArrangiamenti(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
				if(!swEscludiGruppoMerceologico)
					if (reparto != null && reparto.ValoreBeverage != 0)
						SuddividiQuote(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
				int livelloop = livello + 1;
				// Recursion ends at departments with no children in ListaReparti.
				treelenco(item.Id, livelloop, listaaddebitireparto, elencoreparti);
			}
		}
		/// <summary>
		/// Adds a charge to the first row of the department, creating it when missing. Because
		/// PreparaDati calls this before RegistraValoreCanale for each charge, the first row of a
		/// department is its department-level row.
		/// </summary>
		private void RegistraValore(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
		{
			var reparto = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto);
			if (reparto == null)
			{
				reparto = new AddebitiReparto { IdReparto = idreparto };
				reparto.ListaGruppi = new ObservableCollection<AddebitiGruppimerce>();
				listaaddebitireparto.Add(reparto);
			}
			// Net value is (price - discount) * quantity. (12 - 2) * 3 gives 30.
			var valore = ((item.Valore - item.Sconto) * item.Quantita);
			reparto.Valore += valore;
			// The package and goods-group breakdown is kept only on the charge's own department,
			// never on bridator parents.
			if(item.IdReparto == idreparto)
            {
				// Charges on a service of type "A" go into the package list; all others go into
				// the goods-group breakdown.
				if(item.Servizio.htlTipoServizio == "A")
                {
					if (reparto.ListaArrangiamenti == null)
						reparto.ListaArrangiamenti = new ObservableCollection<AddebitiArrangiamenti>();
					var arr = reparto.ListaArrangiamenti.FirstOrDefault(x => x.IdServizi == item.IdServizi);
					if(arr == null)
                    {
						arr = new AddebitiArrangiamenti { IdServizi = item.IdServizi };
						reparto.ListaArrangiamenti.Add(arr);
                    }
					arr.Valore += valore;
                } else
                {
					var gruppo = item.GruppoMerce;
					RegistraGruppiMerce(reparto, gruppo, valore);
				}
            }
		}
		/// <summary>
		/// Adds the value to the given goods group and, through recursion, to each ancestor.
		/// Charges with no group are collected under id 0. A charge of 10 on group C under B under
		/// A adds 10 to each of C, B and A.
		/// </summary>
		private void RegistraGruppiMerce(AddebitiReparto ar, Gruppimerce gruppo, decimal valore)
        {
			if (swEscludiGruppoMerceologico)
				return;

			AddebitiGruppimerce ardef = null;
			if (gruppo != null)
			{
				ardef = ar.ListaGruppi.FirstOrDefault(x => x.IdGruppiMerce == gruppo.Id);
				if (ardef == null)
				{
					ardef = new AddebitiGruppimerce { IdGruppiMerce = gruppo.Id };
					ar.ListaGruppi.Add(ardef);
				}
			}
			else
			{
				ardef = ar.ListaGruppi.FirstOrDefault(x => x.IdGruppiMerce == 0);
				if (ardef == null)
				{
					ardef = new AddebitiGruppimerce { IdGruppiMerce = 0 };
					ar.ListaGruppi.Add(ardef);
				}
			}
			ardef.Valore += valore;
			if(gruppo != null && gruppo.IdParent.HasValue)
            {
				gruppo = ListaGruppiMerce.FirstOrDefault(x => x.Id == gruppo.IdParent);
				if (gruppo != null)
					RegistraGruppiMerce(ar, gruppo, valore);
			}
		}
		/// <summary>
		/// A charge whose channel is null or not in ListaCanali is rewritten to 9999 on the charge
		/// object itself before it is booked.
		/// </summary>
		private void RegistraValoreCanale(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
		{
			if (item.CanaleAddebito == null || ListaCanali.FirstOrDefault(x => x.Id == item.CanaleAddebito) == null)
				item.CanaleAddebito = 9999;// ELEMENTO CANALE NON IN SOTTOFINALE, CONSIDERATO NON DEFINITO
			if (item.CanaleAddebito != null && ListaCanali.FirstOrDefault(x => x.Id == item.CanaleAddebito) != null)
            {
				var reparto = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == item.CanaleAddebito);
				if (reparto == null)
				{
					reparto = new AddebitiReparto { IdReparto = idreparto, IdCanale = item.CanaleAddebito };
					reparto.ListaGruppi = new ObservableCollection<AddebitiGruppimerce>();
					listaaddebitireparto.Add(reparto);
				}
				var valore = (item.Valore - item.Sconto) * item.Quantita;
				reparto.Valore += valore;
				var gruppo = item.GruppoMerce;
				RegistraGruppiMerce(reparto, gruppo, valore);
			}
		}
		/// <summary>
		/// Marks each top-level goods group with LivelloAggiuntivo 1, and each descendant with its
		/// depth, 2 for children, 3 for grandchildren and so on.
		/// </summary>
		private void PreparaGruppi()
		{
			var controllo = ListaGruppiMerce.Where(x => x.IdParent == null);
			foreach (var item in controllo)
			{
				item.LivelloAggiuntivo = 1;
				treelencogruppi(item.Id, 2);
			}
		}
		private void treelencogruppi(int? idparent, int livello)
		{
			var controllo = ListaGruppiMerce.Where(x => x.IdParent == idparent);
			foreach (var item in controllo)
			{
				item.LivelloAggiuntivo = livello;
				treelencogruppi(item.Id, livello + 1);
			}
		}

		/// <summary>
		/// Builds two lists from the charges of the selected departments: amounts per day,
		/// department and channel, and totals per department and channel. Both go to the
		/// ConfrontoReparti layout.
		/// </summary>
		internal void StampaConfronto()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			var reparti = new ObservableCollection<Reparti>(ListaReparti.Where(x => x.Id != 0 && x.Selezione));
			var l = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, reparti, swScorporoIVAAddebiti, swScorporoCommissioni);
			ObservableCollection<StampaConfronto> listastampa = new ObservableCollection<StampaConfronto>();
			ObservableCollection<StampaConfrontoTotali> listastampatotali = new ObservableCollection<StampaConfrontoTotali>();
			foreach (var itemaddebito in l)
			{
				// A charge without a channel is grouped as channel 0, and bridator channel description
				// is left empty.
				int idcanale = 0;
				if (itemaddebito.CanaleAddebito.HasValue)
					idcanale = itemaddebito.CanaleAddebito.Value;

				StampaConfronto sc = listastampa.FirstOrDefault(x =>
					x.Giorno == itemaddebito.DataAddebito &&
					x.IdReparto == itemaddebito.IdReparto &&
					x.IdCanale == idcanale);
				if (sc == null)
				{
					sc = new StampaConfronto();
					// DataAddebito must have a value here, because .Value throws on null.
					sc.Giorno = itemaddebito.DataAddebito.Value;
					sc.IdReparto = itemaddebito.IdReparto;
					sc.DescrizioneReparto = ListaReparti.First(x => x.Id == itemaddebito.IdReparto).Descrizione;
					sc.IdCanale = idcanale;
					if (idcanale != 0)
						sc.DescrizioneCanale = ListaCanali.First(x => x.Id == idcanale).Descrizione;
					listastampa.Add(sc);
				}
				var valore = (itemaddebito.Valore - itemaddebito.Sconto) * itemaddebito.Quantita;
				sc.Valore += valore;

				StampaConfrontoTotali sct = listastampatotali.FirstOrDefault(x =>
					x.IdReparto == itemaddebito.IdReparto &&
					x.IdCanale == idcanale);
				if (sct == null)
				{
					sct = new StampaConfrontoTotali();
					sct.IdReparto = itemaddebito.IdReparto;
					sct.DescrizioneReparto = ListaReparti.First(x => x.Id == itemaddebito.IdReparto).Descrizione;
					sct.IdCanale = idcanale;
					if (idcanale != 0)
						sct.DescrizioneCanale = ListaCanali.First(x => x.Id == idcanale).Descrizione;
					listastampatotali.Add(sct);
				}
				sct.Valore += valore;
			}
			// Rows are sorted by day, department and channel description. Channel 0 rows have a
			// null description, which the default comparer sorts first.
			listastampa = new ObservableCollection<StampaConfronto>(listastampa.OrderBy(o => o.Giorno)
				.ThenBy(o => o.DescrizioneReparto).ThenBy(o => o.DescrizioneCanale));
			listastampatotali = new ObservableCollection<StampaConfrontoTotali>(listastampatotali
				.OrderBy(o => o.DescrizioneReparto).ThenBy(o => o.DescrizioneCanale));
			Mouse.OverrideCursor = Cursors.Arrow;
			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione1";
			par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			lpr.Add(par);
			par = new ParametriReport();
			par.Nome = "Intestazione2";
			par.Valore = "Confronto reparti dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			lpr.Add(par);

			List<object> lcg = new List<object>();
			lcg.Add(listastampa);
			lcg.Add(listastampatotali);

			ElsatixRepo vistastampa = new ElsatixRepo("RiepilogoPeriodo", lcg, "ConfrontoReparti.rdlc", lpr, true);

			vistastampa.ShowDialog();
		}

		/// <summary>
		/// Builds one row per day with one column per channel, in order of first appearance. Column
		/// 1 is "EXTRA ALBERGO" for charges with no channel, and a final COPERTI column follows the
		/// channels.
		/// </summary>
		internal void StampaDettaglio()
		{
			Mouse.OverrideCursor = Cursors.Wait;
			var reparti = new ObservableCollection<Reparti>(ListaReparti.Where(x => x.Id != 0 && x.Selezione));
			var l = provider.CaricaAddebiti(StrutturaFiltro.Id, DataIniziale, DataFinale, reparti, swScorporoIVAAddebiti, swScorporoCommissioni);
			var GPACop = provider.CaricaGestionePuntiAddebito(StrutturaFiltro.Id, DataIniziale, DataFinale, reparti);
			ObservableCollection<Canali> listacanali = new ObservableCollection<Canali>();
			ObservableCollection<StampaReparto> listastampa = new ObservableCollection<StampaReparto>();
			listacanali.Add(new Canali() { Id = 0, Descrizione = "EXTRA ALBERGO" });
			foreach (var itemaddebito in l)
			{
				int idcanale = 0;
				if (itemaddebito.CanaleAddebito.HasValue)
					idcanale = itemaddebito.CanaleAddebito.Value;
				// A channel gets a column the first time it is met. ListaCanali.First throws for a
				// channel id missing from that list.
				if (listacanali.FirstOrDefault(x => x.Id == idcanale) == null)
					listacanali.Add(ListaCanali.First(x => x.Id == idcanale));
				var riga = listacanali.FirstOrDefault(x => x.Id == idcanale);
				int colonna = listacanali.IndexOf(riga) + 1;

				var valore = (itemaddebito.Valore - itemaddebito.Sconto) * itemaddebito.Quantita;

				StampaReparto sr = listastampa.FirstOrDefault(x =>
					x.Giorno == itemaddebito.DataAddebito);
				if (sr == null)
				{
					sr = new StampaReparto { Giorno = itemaddebito.DataAddebito.Value };
					listastampa.Add(sr);
				}
				// Column numbers above 5 are folded into Valore1. Charges on no channel, channel A
				// and channel B fill columns 1, 2 and 3.
				var columnname = "Valore" + (colonna > 5 ? 1 : colonna).ToString();
				var valoreinsr = (decimal?)sr.GetType().GetProperty(columnname).GetValue(sr, null);
				valoreinsr = FunzioniNumeriche.AggiungiValore(valoreinsr, valore);
				sr.GetType().GetProperty(columnname).SetValue(sr, valoreinsr, null);
			}
			// The covers column comes right after the last channel column. Covers are added only
			// on days that already have a charge row.
			int colonna1 = listacanali.Count() + 1;
			listacanali.Add(new Canali() { Id = colonna1, Descrizione = "COPERTI" });
			foreach (var rec in GPACop)
			{
				var riga = listastampa.FirstOrDefault(x => x.Giorno == rec.DataRegistrazione);
				if (riga != null)
				{
					var columnname = "Valore" + colonna1.ToString();
					var valoreinsr = (decimal?)riga.GetType().GetProperty(columnname).GetValue(riga, null);
					valoreinsr = FunzioniNumeriche.AggiungiValore(valoreinsr, rec.Coperti);
					riga.GetType().GetProperty(columnname).SetValue(riga, valoreinsr, null);

				}
			}
			Mouse.OverrideCursor = Cursors.Arrow;

			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione1";
			par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
			lpr.Add(par);
			par = new ParametriReport();
			par.Nome = "Intestazione2";
			par.Valore = "Riepilogo reparto " + ListaReparti.First(x => x.Id != 0 && x.Selezione).Descrizione + " dal " + DataIniziale.ToShortDateString() + " al " + DataFinale.ToShortDateString();
			lpr.Add(par);
			par = new ParametriReport();
			par.Nome = "IntestazioneColonna1";
			par.Valore = listacanali[0].Descrizione;
			lpr.Add(par);
			// Headers 2 to 5 take the next entries of listacanali, COPERTI included, and stay
			// empty when there are fewer entries.
			for (int i = 2; i <= 5; i++)
			{
				par = new ParametriReport();
				par.Nome = "IntestazioneColonna" + i.ToString();
				par.Valore = String.Empty;
				if (listacanali.Count() >= i)
					par.Valore = listacanali[i - 1].Descrizione;
				lpr.Add(par);
			}

			List<object> lcg = new List<object>();
			lcg.Add(listastampa);
			ElsatixRepo vistastampa = new ElsatixRepo("RiepilogoPeriodo", lcg, "DettaglioReparto.rdlc", lpr, true);

			vistastampa.ShowDialog();
		}
	}
}
