/*
 * Drives the accompanying-letter print. The constructor loads agencies, properties and the working
 * date, and selects the first property, which loads that company's bank accounts. When an agency
 * is chosen, StampaCommand runs Stampa. Stampa may first let the user tick documents in a modal
 * window. It then fetches the letter lines and builds named report parameters: company and agency
 * headers, commission, total and optional bank details. Finally it opens the report.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using LetteraAccompagnatoria.DataAccess;
using LetteraAccompagnatoria.Model;
using Libreria;
using LibreriaHotel;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace LetteraAccompagnatoria.VVModel
{
	public class LetteraAccompagnatoriaVVM:ZENRELORModel
	{
		LetteraAccompagnatoriaProvider provider;

		Strutturericettive strutturafiltro = null;
		ObservableCollection<Strutturericettive> listastrutture;
		DateTime dalladatafiltro;
		DateTime alladatafiltro;
		decimal? commissione = null;

		/// <summary>
		/// When true, Stampa asks the user to pick documents before printing; when false, it passes
		/// no document list.
		/// </summary>
		bool swselezionadocumenti = false;

		ObservableCollection<Clifor> agenzie = null;
		Clifor agenziafiltro = null;
		Clifor agenziastampa = null;
		ObservableCollection<DatoFattura> listadocumenti;

		public DelegateCommand StampaCommand { get; private set; }

		public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

		public Strutturericettive StrutturaFiltro
		{
			get { return strutturafiltro; }
			set
			{

				strutturafiltro = value;
				OnPropertyChanged("StrutturaFiltro");
				GetDatiIban();
			}
		}

		public ObservableCollection<Strutturericettive> ListaStrutture
		{
			get { return listastrutture; }
			set
			{
				listastrutture = value;
				OnPropertyChanged("ListaStrutture");
			}
		}

		public DateTime DallaDataFiltro
		{
			get { return dalladatafiltro; }
			set
			{
				dalladatafiltro = value;
				OnPropertyChanged("DallaDataFiltro");
			}
		}

		public DateTime AllaDataFiltro
		{
			get { return alladatafiltro; }
			set
			{
				alladatafiltro = value;
				OnPropertyChanged("AllaDataFiltro");
			}
		}

		public decimal? Commissione
		{
			get { return commissione; }
			set
			{
				commissione = value;
				OnPropertyChanged("Commissione");
			}
		}

		public bool swSelezionaDocumenti
		{
			get { return swselezionadocumenti; }
			set
			{
				swselezionadocumenti = value;
				OnPropertyChanged("swSelezionaDocumenti");
			}
		}
		public ObservableCollection<Clifor> Agenzie
		{
			get { return agenzie; }
			set
			{
				agenzie = value;
				OnPropertyChanged("Agenzie");
			}
		}

		public Clifor AgenziaFiltro
		{
			get { return agenziafiltro; }
			set
			{
				agenziafiltro = value;
				OnPropertyChanged("AgenziaFiltro");
			}
		}

		public Clifor AgenziaStampa
		{
			get { return agenziastampa; }
			set
			{
				agenziastampa = value;
				OnPropertyChanged("AgenziaStampa");
			}
		}

		public ObservableCollection<DatoFattura> ListaDocumenti
		{
			get { return listadocumenti; }
			set
			{
				listadocumenti = value;
				OnPropertyChanged("ListaDocumenti");
			}
		}

		public ObservableCollection<Conticorrenti> ListaIban { get; set; }

		/// <summary>
		/// The bank block prints only when this is true and IbanStampa is non-empty.
		/// </summary>
		bool swibanstampa=false;

		public bool swIbanStampa
		{
			get { return swibanstampa; }
			set
			{
				swibanstampa = value;
				OnPropertyChanged("swIbanStampa");
			}
		}
		string ibanstampa = null;

		public string IbanStampa
		{
			get { return ibanstampa; }
			set
			{
				ibanstampa = value;
				OnPropertyChanged("IbanStampa");
			}
		}

		/// <summary>
		/// This flag and swEscludiSaldati are passed unchanged to both GetDocumenti and GetDati, so
		/// the selection list and the printed lines use the same filters.
		/// </summary>
		bool swcaricamentodacassa = false;

		public bool swCaricamentoDaCassa
		{
			get { return swcaricamentodacassa; }
			set
			{
				swcaricamentodacassa = value;
				OnPropertyChanged("swCaricamentoDaCassa");
			}
		}

		bool swescludisaldati = false;
		public bool swEscludiSaldati
		{
			get { return swescludisaldati; }
			set
			{
				swescludisaldati = value;
				OnPropertyChanged("swEscludiSaldati");
			}
		}

		/// <summary>
		/// Order matters here: the dates need DatiGeneraliHotel, and StrutturaFiltro needs
		/// ListaStrutture loaded first.
		/// </summary>
		public LetteraAccompagnatoriaVVM(LetteraAccompagnatoriaProvider provider)
		{
			this.provider = provider;
			Agenzie = provider.GetClifor();
			DatiGeneraliHotel = VarieHotel.GetObviTix();
			DallaDataFiltro = DatiGeneraliHotel.DataLavoro;
			AllaDataFiltro = DatiGeneraliHotel.DataLavoro;
			ListaStrutture = this.provider.CaricaStrutture();
			// This assumes at least one property exists. Its setter already calls GetDatiIban, so
			// IbanStampa has a default before the screen shows.
			StrutturaFiltro = ListaStrutture[0];
			// The command is enabled only when an agency is chosen. Stampa relies on this, because
			// it reads AgenziaFiltro.IdClifor without a null check.
			StampaCommand = new DelegateCommand(new Action<object>((object o) => Stampa()), new Func<object, bool>((object o) => AbilitaStampaCommand()));
			GetDatiIban();
		}

		/// <summary>
		/// Reloads the accounts of the company owning the selected property and preselects the one
		/// flagged swPredefinito, else the first; with no accounts IbanStampa keeps bridator previous
		/// value.
		/// </summary>
		void GetDatiIban()
		{
			if (StrutturaFiltro==null) return;
			// The short IdAzienda is widened to int for the company lookup.
			var azienda = RicercaAziendaProvider.GetAzienda((int)StrutturaFiltro.IdAzienda.Value);
			ListaIban = provider.GetContiCorrente(azienda.IdAnagrafica);
			if (ListaIban.Count!=0)
			{
				// If several accounts are predefined, the first one wins. If none is, the first
				// account in the list is used.
				var conto= ListaIban.FirstOrDefault(x => x.swPredefinito==true);
				if (conto == null) conto = ListaIban.FirstOrDefault();
				if (conto!=null)
					IbanStampa = conto.Iban;
			}
		}

		bool AbilitaStampaCommand()
		{
			// Only the agency is required; property and dates always hold values after
			// construction.
			if (AgenziaFiltro == null) return false;
			return true;
		}

		internal void Stampa()
		{
			// An empty result is reported here, before the dialog opens, so the user never gets an
			// empty selection window.
			if (swSelezionaDocumenti)
			{
				ListaDocumenti = provider.GetDocumenti(StrutturaFiltro.Id, DallaDataFiltro, AllaDataFiltro, AgenziaFiltro.IdClifor,swCaricamentoDaCassa,swEscludiSaldati);
				if (ListaDocumenti.Count == 0)
				{
					MessageBox.Show("Nessun documento presente per i filtri impostati");
					return;
				}
				// ShowDialog blocks until the window closes. The window binds to this view model,
				// so the ticks are set directly on ListaDocumenti items.
				WPFSelezioneDocumenti wndsel = new WPFSelezioneDocumenti(this);
				wndsel.WindowStartupLocation = WindowStartupLocation.CenterScreen;
				wndsel.ShowDialog();
				// Example: of five documents with two ticked, the new collection holds those two.
				ListaDocumenti = new ObservableCollection<DatoFattura>(ListaDocumenti.Where(x => x.Selezionato));
				// Unticking every document gives null, the same value GetDati receives when
				// selection is off.
				if (ListaDocumenti.Count == 0) ListaDocumenti = null;
			}
			else ListaDocumenti = null;

			// The wait cursor covers the query and the report. It is reset on the empty branch and
			// after the report dialog closes.
			Mouse.OverrideCursor = Cursors.Wait;
			ObservableCollection<DatoLettera> listadati = provider.GetDati(StrutturaFiltro.Id, DallaDataFiltro, AllaDataFiltro, AgenziaFiltro.IdClifor, ListaDocumenti, swCaricamentoDaCassa, swEscludiSaldati);
			if (listadati.Count == 0)
			{
				Mouse.OverrideCursor = Cursors.Arrow;
				MessageBox.Show("Nessun documento presente per i filtri impostati");
				return;
			}
			else
			{
				// This assumes the returned array has at least three elements; index 0 is reused
				// as the account holder line.
				string[] intestaziona = provider.GetIntestazioneAziende(StrutturaFiltro.Id);
				List<ParametriReport> listaparrep = new List<ParametriReport>();
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneAzienda1", Valore = intestaziona[0] });
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneAzienda2", Valore = intestaziona[1] });
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneAzienda3", Valore = intestaziona[2] });

				// AgenziaStampa gets the result of Clone, and that object, not the selected
				// agency, is passed to GetAnagraficaClifor.
				AgenziaStampa = AgenziaFiltro.Clone() as Clifor;
				// The registry lookup runs only when both address lines of the selected agency are
				// empty.
				if (string.IsNullOrEmpty(AgenziaFiltro.Indirizzo)&& string.IsNullOrEmpty(AgenziaFiltro.Indirizzo1)) provider.GetAnagraficaClifor(AgenziaStampa);
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneCliente1", Valore = AgenziaStampa.RagionprineVane });
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneCliente2", Valore = AgenziaStampa.Indirizzo });
				listaparrep.Add(new ParametriReport { Nome = "IntestazioneCliente3", Valore = AgenziaStampa.Indirizzo1 });

				// Commissione is reset on every print, so an agency whose Commissione is null or 0
				// sends an empty string, not a stale value.
				Commissione = null;
				var totgen = listadati.Sum(x => x.Importo);
				if (AgenziaFiltro.Commissione.GetValueOrDefault() != 0)
				{
					decimal comm = 0;
					Commissione = comm;
					foreach(var x in listadati)
					{
						// Worked example: Importo 110 with Commissione 10 gives ivamin 100, then
						// 100 × 10 / 100 × 1.2 = 12.00. Each line's share goes through Arrotonda
						// with 2 before it is added.
						decimal ivamin = (decimal)((x.Importo / 110) * 100);
						Commissione = Commissione + (Libreria.FunzioniNumeriche.Arrotonda(ivamin * (decimal)AgenziaFiltro.Commissione / 100 * 1.2m, 2));
					}
					// The total is the sum of the lines minus the summed commission. For a single
					// line of 110 it becomes 98.00.
					var totconcomm = listadati.Sum(x => x.Importo) - (decimal)Commissione;
					totgen = totconcomm;
				}
				listaparrep.Add(new ParametriReport { Nome = "Commissione", Valore = Commissione == null ? string.Empty : Commissione.ToString() });
				listaparrep.Add(new ParametriReport { Nome = "Totgen", Valore = totgen.ToString() });
				// The account is found by matching IBAN text against ListaIban.
				var intestazioneconto = ListaIban.FirstOrDefault(x => x.Iban == IbanStampa);
				// An IBAN with no matching account gets a stub with only Iban set, so Banca and
				// Swift print empty. The parameters below read intestazioneconto only under the
				// same non-empty IbanStampa test, so it is never null there.
				if (intestazioneconto == null && !string.IsNullOrEmpty(IbanStampa)) intestazioneconto = new Conticorrenti { Iban = IbanStampa };

				ParametriReport parrep = new ParametriReport();
				parrep.Nome = "IntestazioneIban";
				parrep.Valore = string.Empty;
				// When the bank block is off, all five bank parameters are still added with empty
				// values, so the report always receives them.
				if (swIbanStampa && !string.IsNullOrEmpty(IbanStampa)) parrep.Valore = "Ricordiamo i nostri dati bancari";
				listaparrep.Add(parrep);

				parrep = new ParametriReport();
				parrep.Nome = "RagionprineVaneIban";
				parrep.Valore = string.Empty;
				if (swIbanStampa && !string.IsNullOrEmpty(IbanStampa)) parrep.Valore = intestaziona[0];
				listaparrep.Add(parrep);

				parrep = new ParametriReport();
				parrep.Nome = "DescrizioneBanca";
				parrep.Valore = string.Empty;
				if (swIbanStampa && !string.IsNullOrEmpty(IbanStampa)) parrep.Valore = intestazioneconto.Banca;
				listaparrep.Add(parrep);

				parrep = new ParametriReport();
				parrep.Nome = "Iban";
				parrep.Valore = string.Empty;
				if (swIbanStampa && !string.IsNullOrEmpty(IbanStampa)) parrep.Valore = intestazioneconto.Iban;
				listaparrep.Add(parrep);

				parrep = new ParametriReport();
				parrep.Nome = "Swift";
				parrep.Valore = string.Empty;
				if (swIbanStampa && !string.IsNullOrEmpty(IbanStampa)) parrep.Valore = intestazioneconto.Swift;
				listaparrep.Add(parrep);

				ElsatixRepo diarep;
				// Licence "84" selects bridator own report layout; all other licences use the standard
				// one.
				if (InfoGlobali.LicenzaUso == "84")
					diarep = new ElsatixRepo("LetteraAccompagnatoria", listadati, "LetteraAccompagnatoria84.rdlc", listaparrep);
				else
					diarep = new ElsatixRepo("LetteraAccompagnatoria", listadati, "LetteraAccompagnatoria.rdlc", listaparrep);
				// The report opens modally, so the cursor is restored only after it closes.
				diarep.ShowDialog();
				Mouse.OverrideCursor = Cursors.Arrow;
			}
		}
	}
}
