/*
 * Holds the printout filters and lookup lists, and computes one article's weighted average cost
 * over a fiscal year. Stampa checks the choices, clears swCalcolo and starts a BackgroundWorker.
 * RicercaMovimenti replays the opening stock and then each movement, keeping a running quantity,
 * value and average, and fills ListaStampa. FineRicercaMovimenti then builds the report parameters
 * and shows Cmp.rdlc. The lookup lists are loaded once, in the constructor.
 */
namespace Cmp.VVModel
{
	using System;
	using System.Collections.Generic;
	using System.Collections.ObjectModel;
	using System.Linq;
	using System.Windows;
	using System.Windows.Controls;
	using System.ComponentModel;
	using Cmp.DataAccess;
	using Cmp.Model;
	using LibreriaMagazzino.Model;
	using LibreriaMagazzino.DataAccess;
	using Libreria;
	using Libreria.DataContext;
	using Main;

	public class CmpVVM : INotifyPropertyChanged
	{
		/// <summary>
		/// Page1 creates this stack and pushes the first user control onto it.
		/// </summary>
		public Stack<UserControl> ListaUC;
		private CmpProvider provider;

		#region Dichiarazioni

		private int stampaesercizio;
		private DateTime stampadatafine;
		private int? stampaiddeposito;
		private int? stampaidarticolo;
		private short stampasezionale;
		private string ricercamovimentipassaggi;
		private Dgmagazzino dgmagazzino;
		private ObservableCollection<ArticoliRicerca> elencoArticoli;
		private ObservableCollection<ListaStampa> listastampa;
		private Visibility swsezionale;
		private bool swcalcolo;

		#endregion

		#region Proprietà

		public int StampaEsercizio
		{
			get { return stampaesercizio; }
			set
			{
				stampaesercizio = value;
				OnPropertyChanged("StampaEsercizio");
				// A non-zero year moves StampaDataFine to 31 December of that year, unless the
				// date already falls in that year.
				if (value != 0)
				{
					if (StampaDataFine.Year != StampaEsercizio)
						StampaDataFine = new DateTime(StampaEsercizio, 12, 31);
				}
			}
		}
		public DateTime StampaDataFine
		{
			get { return stampadatafine; }
			set
			{
				stampadatafine = value;
				OnPropertyChanged("StampaDataFine");
			}
		}
		public int? StampaIdDeposito
		{
			get { return stampaiddeposito; }
			set
			{
				stampaiddeposito = value;
				OnPropertyChanged("StampaIdDeposito");
			}
		}
		public int? StampaIdArticolo
		{
			get { return stampaidarticolo; }
			set
			{
				stampaidarticolo = value;
				OnPropertyChanged("StampaIdArticolo");
			}
		}
		public short StampaSezionale
		{
			get { return stampasezionale; }
			set
			{
				stampasezionale = value;
				OnPropertyChanged("StampaSezionale");
			}
		}
		public string RicercaMovimentiPassaggi
		{
			get { return ricercamovimentipassaggi; }
			set
			{
				ricercamovimentipassaggi = value;
				OnPropertyChanged("RicercaMovimentiPassaggi");
			}
		}
		public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
		public Dgmagazzino DGMagazzino
		{
			get { return dgmagazzino; }
			set
			{
				dgmagazzino = value;
				OnPropertyChanged("DGMagazzino");
			}
		}
		public ObservableCollection<Deposito> ListaDepositi { get; set; }
		public ObservableCollection<Documentimagazzino> ListaDocumenti { get; set; }
		public ObservableCollection<ArticoliRicerca> ElencoArticoli
		{
			get { return elencoArticoli; }
			set
			{
				elencoArticoli = value;
				OnPropertyChanged("ElencoArticoli");
			}
		}
		public ObservableCollection<ListaStampa> ListaStampa
		{
			get { return listastampa; }
			set
			{
				listastampa = value;
				OnPropertyChanged("ListaStampa");
			}
		}

		#endregion

		#region Visibility

		public Visibility swSezionale
		{
			get { return swsezionale; }
			set
			{
				swsezionale = value;
				OnPropertyChanged("swSezionale");
			}
		}
		public bool swCalcolo
		{
			get { return swcalcolo; }
			set
			{
				swcalcolo = value;
				OnPropertyChanged("swCalcolo");
			}
		}

		#endregion

		#region Init

		/// <summary>
		/// Reads IdAziendaCorrente and AnnoUltimaChiusura with .Value, so both must be set before
		/// the view model is built.
		/// </summary>
		public CmpVVM(CmpProvider provider)
		{
			this.provider = provider;
			
			DGMagazzino = ArchiviProvider.GetDgMagazzino();
			
			AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);
			ListaDepositi = ArchiviProvider.GetDepositi();
			ListaDocumenti = ArchiviProvider.GetDocumentiMagazzino();
			ElencoArticoli = ArchiviProvider.GetArticoli();

			// Defaults to the year after the last closing. This setter already sets the same end
			// date that the next line sets.
			StampaEsercizio = DGMagazzino.AnnoUltimaChiusura.Value + 1;
			StampaDataFine = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
			StampaIdDeposito = null;
			StampaIdArticolo = null;
			// The sezionale starts at 1. Its selector is shown only when sezionali are in use and
			// LivelloVisibilita is 9.
			StampaSezionale = 1;
			if(DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9)
				swSezionale = Visibility.Visible;
			else
				swSezionale = Visibility.Hidden;

			// swCalcolo is true while no calculation is running.
			swCalcolo = true;
		}

		#endregion

		#region PropertyChanged

		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Raises PropertyChanged only when a handler is attached. Each setter with a backing field
		/// passes its own property name.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if(PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		#region Method

		/// <summary>
		/// Stops with a message when the warehouse or article is 0. Otherwise the calculation runs
		/// on a BackgroundWorker, and its completion handler shows the report.
		/// </summary>
		internal void Stampa()
		{
			if (StampaIdDeposito == 0)
			{
				MessageBox.Show("Scegliere un deposito");
				return;
			}
			if(StampaIdArticolo == 0)
			{
				MessageBox.Show("Scegliere un articolo");
				return;
			}
			swCalcolo = false;
			BackgroundWorker worker = new BackgroundWorker();
			worker.DoWork += RicercaMovimenti;
			worker.RunWorkerCompleted += FineRicercaMovimenti;
			worker.RunWorkerAsync();
		}

		/// <summary>
		/// Runs on the worker thread and starts from a new, empty ListaStampa.
		/// </summary>
		private void RicercaMovimenti(object sender, DoWorkEventArgs e)
		{
			ListaStampa = new ObservableCollection<ListaStampa>();

			ArticoliRicerca art = new ArticoliRicerca();
			// First throws if the article id is not in ElencoArticoli.
			art = ElencoArticoli.First(x => x.Id == StampaIdArticolo);

			// QuantitaRimanenze and TotaleRimanenze are the running stock quantity and value.
			// PrezzoMedio is their ratio, passed through Arrotonda with CifreDecimaliPrezzo.
			decimal? PrezzoMedio = 0, prezzo = 0, totale = 0, QuantitaRimanenze = 0, TotaleRimanenze = 0;

			RicercaMovimentiPassaggi = string.Empty;
			RicercaMovimentiPassaggi += "Caricamento movimenti" + Environment.NewLine;

			ObservableCollection<Movimentimagazzinofifo> lista = new ObservableCollection<Movimentimagazzinofifo>();
			lista = provider.GetMovimenti(StampaEsercizio, StampaDataFine, StampaIdDeposito.Value, StampaIdArticolo.Value, StampaSezionale);

			Giacenze giacenze = provider.GetGiacenza(StampaEsercizio, StampaIdDeposito.Value, StampaIdArticolo.Value, StampaSezionale);

			RicercaMovimentiPassaggi += "Preparazione stampa" + Environment.NewLine;
			// Adds the opening row only for an opening quantity. Its average is value over
			// quantity: 10 units worth 100 give 10.
			if(!giacenze.InizialeQuantita.IsNullOrZero())
			{
				QuantitaRimanenze = giacenze.InizialeQuantita;

				PrezzoMedio = (giacenze.InizialeValore / giacenze.InizialeQuantita).Value
					.Arrotonda(DGMagazzino.CifreDecimaliPrezzo.Value);
				TotaleRimanenze = giacenze.InizialeValore;

				ListaStampa item = new ListaStampa();
				item.DataDocumento = new DateTime(StampaEsercizio, 12, 31);
				item.DescrizioneDocumento = "Rimanenze iniziali";
				item.CaricoQuantita = giacenze.InizialeQuantita;
				item.CaricoPrezzo = PrezzoMedio;
				item.CaricoTotale = giacenze.InizialeValore;
				item.EsistenzaQuantita = giacenze.InizialeQuantita;
				item.EsistenzaPrezzo = giacenze.InizialeValore;
				item.EsistenzaCmp = PrezzoMedio;
				ListaStampa.Add(item);
			}

			// Movements come oldest first, so each row shows the stock after that movement.
			foreach (var itemm in lista)
			{
				// The document type gives the row's description; First throws if it is missing.
				Documentimagazzino dici = ListaDocumenti.First(x => x.Id == itemm.IdDocumentoMagazzino);

				ListaStampa item = new ListaStampa();
				item.DataDocumento = itemm.DataDocumento;
				item.DescrizioneDocumento = dici.Descrizione;

				// "+" marks a load and "-" an unload. Any other value leaves the running totals
				// unchanged, and the row shows only the current stock.
				switch (itemm.EsistenzaQuantita)
				{
					// A load adds its own quantity and value, then recomputes the average.
					// Example: 10 units worth 100 plus 5 worth 80 give 15 worth 180, average 12.
					case "+":
						QuantitaRimanenze = QuantitaRimanenze.AggiungiValore(itemm.Quantita);
						TotaleRimanenze = TotaleRimanenze.AggiungiValore(itemm.Totale);
						if(QuantitaRimanenze != 0)
							PrezzoMedio = (TotaleRimanenze / QuantitaRimanenze).Value
								.Arrotonda(DGMagazzino.CifreDecimaliPrezzo.Value);

						item.CaricoQuantita = itemm.Quantita;
						item.CaricoPrezzo = itemm.PrezzoUnitario;												
						item.CaricoTotale = itemm.Totale;
						break;
					// An unload is priced at the average before it, not at the document price.
					// With average 12, 3 units cost 36, leaving 12 units worth 144, still
					// averaging 12.
					case "-":
						
						prezzo = PrezzoMedio;
						
						totale = 0;
						if (itemm.Quantita.HasValue)
						{
							// The unload value goes through Arrotonda with 2 digits, not with
							// CifreDecimaliPrezzo.
							totale = (itemm.Quantita.Value * prezzo.Value)
								.Arrotonda(2);
							QuantitaRimanenze = QuantitaRimanenze.SottraiValore(itemm.Quantita);
						}
						TotaleRimanenze = TotaleRimanenze.SottraiValore(totale);
						
						if(QuantitaRimanenze != 0)
							PrezzoMedio = (TotaleRimanenze / QuantitaRimanenze).Value
								.Arrotonda(DGMagazzino.CifreDecimaliPrezzo.Value);

						item.ScaricoQuantita = itemm.Quantita;
						item.ScaricoPrezzo = prezzo;
						item.ScaricoTotale = totale;
						break;
				}
				// If stock drops below zero, quantity, value and average all restart from zero for
				// the later movements.
				if (QuantitaRimanenze < 0)
				{
					PrezzoMedio = 0;
					QuantitaRimanenze = 0;
					TotaleRimanenze = 0;
				}
				item.EsistenzaQuantita = QuantitaRimanenze;
				item.EsistenzaPrezzo = TotaleRimanenze;
				item.EsistenzaCmp = PrezzoMedio;

				ListaStampa.Add(item);
			}
			
			
		}

		/// <summary>
		/// A worker exception is rethrown here, before the report is built and before swCalcolo is
		/// set back.
		/// </summary>
		private void FineRicercaMovimenti(object sender, RunWorkerCompletedEventArgs e)
		{
			if(e.Error != null)
			{
				throw e.Error;
			}
			var Anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			
			// The parameters are company name, address, locality and VAT number, then the year,
			// end date, warehouse and article code with description.
			List<ParametriReport> pl = new List<ParametriReport>();
			ParametriReport p = new ParametriReport();
			p.Nome = "RagionprineVaneAzienda";
			p.Valore = AziendaCorrente.RagionprineVane;
			pl.Add(p);
			ParametriReport p1 = new ParametriReport();
			p1.Nome = "IndirizzoAzienda";
			p1.Valore = Anagrafica.Indirizzo;
			pl.Add(p1);
			ParametriReport p2 = new ParametriReport();
			p2.Nome = "LocalitaAzienda";
			p2.Valore = Anagrafica.Localita;
			pl.Add(p2);
			ParametriReport p3 = new ParametriReport();
			p3.Nome = "PartitaIvaAzienda";
			p3.Valore = "Partita IVA " + Anagrafica.PartitaIva;
			pl.Add(p3);
			ParametriReport p4 = new ParametriReport();
			p4.Nome = "Esercizio";
			p4.Valore = StampaEsercizio.ToString("####");
			pl.Add(p4);
			ParametriReport p5 = new ParametriReport();
			p5.Nome = "AllaData";
			p5.Valore = StampaDataFine.ToShortDateString();
			pl.Add(p5);
			ParametriReport p6 = new ParametriReport();
			p6.Nome = "DescrizioneDeposito";
			// First throws if the chosen warehouse is not in ListaDepositi.
			p6.Valore = "Deposito " + ListaDepositi.First(x => x.Id == StampaIdDeposito).Descrizione;
			pl.Add(p6);
			ParametriReport p7 = new ParametriReport();
			p7.Nome = "DescrizioneArticolo";
			p7.Valore = ElencoArticoli.First(x => x.Id == StampaIdArticolo).Codice + " " +
				ElencoArticoli.First(x => x.Id == StampaIdArticolo).Descrizione;
			pl.Add(p7);

			// Hands the rows filled by the worker to ElsatixRepo, together with the report file
			// and the parameters.
			ElsatixRepo repo = new ElsatixRepo("Cmp", ListaStampa, "Cmp.rdlc", pl);
			repo.Show();

			// Lets a new calculation start once repo.Show has returned.
			swCalcolo = true;
		}
		#endregion

		#endregion
	}
}
