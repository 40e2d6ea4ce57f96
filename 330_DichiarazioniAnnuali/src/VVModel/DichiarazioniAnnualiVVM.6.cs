/*
 * Runs the annual-returns screen: it holds the print option flags, builds the side panel of
 * actions, swaps pages on the ListaUC stack and passes acquisition and print requests to the
 * provider. Acquisition picks a path by comparing AnnoRedditi with AnnoAttuale, then works on
 * either the chosen company or every company in ListaAziende ordered by code, skipping companies
 * the provider reports as completed. Printing first looks for a model year starting from
 * AnnoRedditi + 1, stores it in AnnoModello and then runs the matching print routine on a
 * BackgroundWorker. The worker's completion handler clears StringaStampa or rethrows the worker's
 * error.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		private StringBuilder recorddati = new StringBuilder();

		#region Proprietà

		public bool swCopiaDatoreCUD
		{
			get
			{
				return swcopiadatorecud;
			}
			set
			{
				swcopiadatorecud = value;
				base.OnPropertyChanged("swCopiaDatoreCUD");
			}
		}

		public bool swCopiaContribuente770
		{
			get
			{
				return swcopiacontribuente770;
			}
			set
			{
				swcopiacontribuente770 = value;
				base.OnPropertyChanged("swCopiaContribuente770");
			}
		}

		public bool sw8PermilleCUD
		{
			get
			{
				return sw8permillecud;
			}
			set
			{
				sw8permillecud = value;
				base.OnPropertyChanged("sw8PermilleCUD");
			}
		}

		public bool swFronteRetroCUD
		{
			get
			{
				return swfronteretrocud;
			}
			set
			{
				swfronteretrocud = value;
				base.OnPropertyChanged("swFronteRetroCUD");
			}
		}


		public bool swStampaFrontespizio
		{
			get
			{
				return swstampafrontespizio;
			}
			set
			{
				swstampafrontespizio = value;
				base.OnPropertyChanged("swStampaFrontespizio");
			}
		}

		/// <summary>
		/// Setting this to true also turns on the frontispiece and the ST, SV, SX and SY flags.
		/// Setting it to false leaves those five flags unchanged, so the user must clear them one
		/// by one.
		/// </summary>
		public bool swStampaTutto770
		{
			get
			{
				return swstampatutto770;
			}
			set
			{
				swstampatutto770 = value;
				// The five flags are set through their properties, so each one raises its own
				// change notification before this property raises its own.
				if (swstampatutto770)
				{
					swStampaFrontespizio = true;
					swStampaST = true;
					swStampaSV = true;
					swStampaSX = true;
					swStampaSY = true;
				}
				base.OnPropertyChanged("swStampaTutto770");
			}
		}

		public bool swStampaLA
		{
			get
			{
				return swstampala;
			}
			set
			{
				swstampala = value;
				base.OnPropertyChanged("swStampaLA");
			}
		}

		public bool swStampaLD
		{
			get
			{
				return swstampald;
			}
			set
			{
				swstampald = value;
				base.OnPropertyChanged("swStampaLD");
			}
		}

		public bool swStampaST
		{
			get
			{
				return swstampast;
			}
			set
			{
				swstampast = value;
				base.OnPropertyChanged("swStampaST");
			}
		}

		public bool swStampaSV
		{
			get
			{
				return swstampasv;
			}
			set
			{
				swstampasv = value;
				base.OnPropertyChanged("swStampaSV");
			}
		}

		public bool swStampaSX
		{
			get
			{
				return swstampasx;
			}
			set
			{
				swstampasx = value;
				base.OnPropertyChanged("swStampaSX");
			}
		}

		public bool swStampaSS
		{
			get
			{
				return swstampass;
			}
			set
			{
				swstampass = value;
				base.OnPropertyChanged("swStampaSS");
			}
		}

		public bool swStampaSY
		{
			get
			{
				return swstampasy;
			}
			set
			{
				swstampasy = value;
				base.OnPropertyChanged("swStampaSY");
			}
		}

		public bool? swSenzaVisualizzazione
		{
			get
			{
				return swsenzavisualizzazione;
			}
			set
			{
				swsenzavisualizzazione = value;
				base.OnPropertyChanged("swSenzaVisualizzazione");
			}
		}


		#endregion

		/// <summary>
		/// The screen opens on the income year before InfoGlobali.AnnoCorrente, for example 2023
		/// when the current year is 2024. The current company must be in the list from
		/// RicercaAziendaProvider, because First throws InvalidOperationException when no company
		/// has a matching Id.
		/// </summary>
		public DichiarazioniAnnualiVVM(DichiarazioniAnnualiProvider provider)
		{
			this.provider = provider;
			AnnoRedditi = InfoGlobali.AnnoCorrente - 1;
			ListaAziende = RicercaAziendaProvider.GetAziende();
			AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
			EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("DichiarazioniAnnuali"), o => true);
			OrdinamentiStampe = new ObservableCollection<Tabelle>();
			OrdinamentiStampe.Add(new Tabelle { Codice = "C", Descrizione = "Codice" });
			OrdinamentiStampe.Add(new Tabelle { Codice = "R", Descrizione = "RagionprineVane" });
			// Print order defaults to the "C" (code) entry. The other entry orders by company
			// name.
			OrdineStampaAziende = OrdinamentiStampe.FirstOrDefault(x => x.Codice == "C");
			IconaSeleziona = Varie.CaricaImmagine("seleziona.png");
			SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), o => true);
		}

		/// <summary>
		/// Builds a selection list from AziendeFile and shows the selection control in place of the
		/// current one. The new control is pushed onto ListaUC and put into the same parent Grid,
		/// so the current control's Parent must be a Grid. The Unloaded handler then reloads the
		/// saved selections.
		/// </summary>
		private void SelezioniAnagrafiche()
		{
			ObservableCollection<AnagraficaSelezione> listaanag = new ObservableCollection<AnagraficaSelezione>();
			foreach (Aziende a in AziendeFile)
				listaanag.Add(new AnagraficaSelezione { Id = a.Id, Codice = a.Codice, RagionprineVane = a.RagionprineVane });
			UserControl olduc = ListaUC.Peek();
			UCSelezioniAnagrafiche uc = new UCSelezioniAnagrafiche(listaanag, ListaUC);
			ListaUC.Push(uc);
			uc.Unloaded += new RoutedEventHandler(uc_Unloaded);
			Grid g = olduc.Parent as Grid;
			g.Children.Remove(olduc);
			g.Children.Add(uc);
		}

		/// <summary>
		/// Runs when the selection control leaves the visual tree, so whatever the user saved there
		/// appears in ListaSelezioniAnagrafiche.
		/// </summary>
		private void uc_Unloaded(object sender, RoutedEventArgs e)
		{
			ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
		}

		/// <summary>
		/// Rebuilds the action panel from empty on each call and does nothing if no panel is
		/// attached. The certification button depends on the income year: 2014 or later shows
		/// "Certificazione Unica", and 2013 or earlier shows "Modelli CUD".
		/// </summary>
		internal void CreaPannello()
		{
			if (Pannello == null)
				return;
			Pannello.Svuota();
			if (Pannello.Visibility == Visibility.Collapsed)
				Pannello.Visibility = Visibility.Visible;
			Pannello.BottoneAttivo = "";
			Pannello.AggiungiBottone("Acquisizioni", new System.Action(Acquisizione));
			if (annoredditi > 2013)
				Pannello.AggiungiBottone("Certificazione Unica", new System.Action(CertificazioneUnica));
			else
				Pannello.AggiungiBottone("Modelli CUD", new System.Action(ModelliCUD));
			Pannello.AggiungiBottone("Gestione 770", new System.Action(Gestione770));
			Pannello.AggiungiBottone("Stampe", new System.Action(Stampe));
		}

		/// <summary>
		/// Hides the panel, opens the acquisition page and resets every acquisition choice, so each
		/// run starts with no company, no employee and no data types selected.
		/// </summary>
		public void Acquisizione()
		{
			Pannello.Visibility = Visibility.Collapsed;
			InfoPage.VediPage<UCDichiarazioniAnnualiAcquisizioni>(ListaUC, this);
			StringaAcquisizione = string.Empty;
			AziendaAcquisizione = null;
			DipendenteAcquisizione = null;
			swLD = false;
			swLA = false;
			swST = false;
			swIntegrativiLD = false;
			swIrepa = false;
		}

		public void ModelliCUD()
		{
			Pannello.Visibility = Visibility.Collapsed;
			InfoPage.VediPage<UCModelloCUD770LD>(ListaUC, this);
			MostraCud();
		}

		/// <summary>
		/// Leaves the page on top of ListaUC and shows the panel again with no active button.
		/// EsciPageStampe does the same for the print page.
		/// </summary>
		internal void EsciPageAcquisizioni()
		{
			InfoPage.EsciPage(ListaUC);
			Pannello.BottoneAttivo = "";
			Pannello.Visibility = Visibility.Visible;
		}

		internal void EsciPageStampe()
		{
			InfoPage.EsciPage(ListaUC);
			Pannello.BottoneAttivo = "";
			Pannello.Visibility = Visibility.Visible;
		}

		/// <summary>
		/// An income year below AnnoAttuale asks for confirmation first and stops on any answer
		/// other than Yes.
		/// </summary>
		internal void AcquisizioneDati()
		{
			if (AnnoRedditi < AnnoAttuale)
			{
				MessageBoxResult res = MessageBox.Show("Attenzione la riacquisizione di dati relativi ad anni precedenti potrebbe portare alla modifica dei dati di certificazioni già inviate all'Agenzia delle Entrate. Confermi la riacquisizione dei dati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
				if (res != MessageBoxResult.Yes)
					return;
			}
			// Up to and including AnnoAttuale the older routines run. A company the provider
			// reports as completed is skipped completely. The frontispiece is always acquired,
			// while the CU frontispiece is added only when the years are equal, because inside
			// this branch ">=" can only mean "==".
			if (AnnoRedditi <= AnnoAttuale)
			{
				// With no company chosen, every company is processed in code order and the
				// employee argument is null. With a company chosen, DipendenteAcquisizione limits
				// the LD and integrative steps to that one employee.
				if (AziendaAcquisizione == null)
				{
					foreach (Aziende a in ListaAziende.OrderBy(o => o.Codice))
					{
						if (!provider.swCompletata(a.Id, AnnoRedditi).GetValueOrDefault())
						{
							if (swLD)
								provider.AcquisizioneDatiLD(a, null, this);
							if (swLA)
								provider.AcquisizioneDatiLA(a, this);
							if (swST)
								provider.AcquisizioneDatiST(a, this);
							if (swCC2012)
								provider.AcquisizioneDatiCC2012(a, this);
							if (swIrepa)
								provider.AcquisizioneIrepa(a, null, this);
							provider.AcquisizioneFrontespizio(a.Id, AnnoRedditi);
							if (AnnoRedditi >= AnnoAttuale)
								provider.AcquisizioneFrontespizioCU(a.Id, AnnoRedditi);
							if (swRecuperoInteressi)
								provider.RecuperoInteressi(a.Id, this);
							if ((AnnoRedditi == AnnoAttuale) && swIntegrativiLD)
								provider.IntegrativaCU2015(a, null, this);
						}
					}
				}
				else
				{
					if (!provider.swCompletata(AziendaAcquisizione.Id, AnnoRedditi).GetValueOrDefault())
					{
						if (swLD)
							provider.AcquisizioneDatiLD(AziendaAcquisizione, DipendenteAcquisizione, this);
						if (swLA)
							provider.AcquisizioneDatiLA(AziendaAcquisizione, this);
						if (swST)
							provider.AcquisizioneDatiST(AziendaAcquisizione, this);
						if (swCC2012)
							provider.AcquisizioneDatiCC2012(AziendaAcquisizione, this);
						provider.AcquisizioneFrontespizio(AziendaAcquisizione.Id, AnnoRedditi);
						if (AnnoRedditi >= AnnoAttuale)
							provider.AcquisizioneFrontespizioCU(AziendaAcquisizione.Id, AnnoRedditi);
						if (swRecuperoInteressi)
							provider.RecuperoInteressi(AziendaAcquisizione.Id, this);
						if ((AnnoRedditi == AnnoAttuale) && swIntegrativiLD)
							provider.IntegrativaCU2015(AziendaAcquisizione, DipendenteAcquisizione, this);
					}
				}
			}
			else
			{
				if (swLD)
				{
					switch (AnnoRedditi)
					{
						case 2015:
						case 2016:
						case 2017:
						case 2018:
						case 2019:
						case 2020:
						case 2021:
						case 2022:
						case 2023:
						case 2024:
						case 2025:
							AcquisizioneDati2015();
							break;
					}
				}
				if (AziendaAcquisizione != null)
				{
					if (!provider.swCompletata(AziendaAcquisizione.Id, AnnoRedditi).GetValueOrDefault())
					{
						if (swLA)
							provider.AcquisizioneDatiLA(AziendaAcquisizione, this);
						// The ST routine is named after the year after the income year. For
						// example, income year 2019 calls AcquisizioneDatiST2020, and any year
						// below 2016 uses AcquisizioneDatiST2015.
						if (swST)
						{
							if (AnnoRedditi < 2016)
								provider.AcquisizioneDatiST2015(AziendaAcquisizione, this);
							else
							{
								switch (AnnoRedditi)
								{
									case 2016:
										provider.AcquisizioneDatiST2017(AziendaAcquisizione, this);
										break;
									case 2017:
										provider.AcquisizioneDatiST2018(AziendaAcquisizione, this);
										break;
									case 2018:
										provider.AcquisizioneDatiST2019(AziendaAcquisizione, this);
										break;
									case 2019:
										provider.AcquisizioneDatiST2020(AziendaAcquisizione, this);
										break;
									case 2020:
										provider.AcquisizioneDatiST2021(AziendaAcquisizione, this);
										break;
									case 2021:
										provider.AcquisizioneDatiST2022(AziendaAcquisizione, this);
										break;
									case 2022:
										provider.AcquisizioneDatiST2023(AziendaAcquisizione, this);
										break;
									case 2023:
										provider.AcquisizioneDatiST2024(AziendaAcquisizione, this);
										break;
									case 2024:
										provider.AcquisizioneDatiST2025(AziendaAcquisizione, this);
										break;
								}
							}
						}
						provider.AcquisizioneFrontespizio(AziendaAcquisizione.Id, AnnoRedditi);
						provider.AcquisizioneFrontespizioCU(AziendaAcquisizione.Id, AnnoRedditi);
					}
				}
				else
				{
					foreach (Aziende a in ListaAziende.OrderBy(o => o.Codice))
					{
						if (swLA)
							provider.AcquisizioneDatiLA(a, this);
						if (swST)
						{
							if (AnnoRedditi < 2016)
								provider.AcquisizioneDatiST2015(a, this);
							else
							{
								switch (AnnoRedditi)
								{
									case 2016:
										provider.AcquisizioneDatiST2017(a, this);
										break;
									case 2017:
										provider.AcquisizioneDatiST2018(a, this);
										break;
									case 2018:
										provider.AcquisizioneDatiST2019(a, this);
										break;
									case 2019:
										provider.AcquisizioneDatiST2020(a, this);
										break;
									case 2020:
										provider.AcquisizioneDatiST2021(a, this);
										break;
									case 2021:
										provider.AcquisizioneDatiST2022(a, this);
										break;
									case 2022:
										provider.AcquisizioneDatiST2023(a, this);
										break;
									case 2023:
										provider.AcquisizioneDatiST2024(a, this);
										break;
									case 2024:
										provider.AcquisizioneDatiST2025(a, this);
										break;
								}
							}
						}
						provider.AcquisizioneFrontespizio(a.Id, AnnoRedditi);
						provider.AcquisizioneFrontespizioCU(a.Id, AnnoRedditi);
					}
				}
				// This receives AziendaAcquisizione as it is, which is null when no single company
				// was chosen.
				if (swCorrezioneAI)
					provider.AcquisizioneAI(AziendaAcquisizione, this);
			}
			// After a run over all companies, the frontispiece is recalculated once with a null
			// company argument. A run for a single company skips this step.
			if (aziendaacquisizione == null)
				provider.RicalcolaFrontespizio(null, AnnoRedditi);
			MessageBox.Show("Fine acquisizione");
		}

		/// <summary>
		/// Two locks apply to each company. swCompletataCU blocks the LD and LA steps, and a
		/// message names the company only if one of those steps was requested. swCompletata
		/// separately blocks the ST step, so a company can get ST data while its certification is
		/// locked. A null result from either check counts as not completed.
		/// </summary>
		private void AcquisizioneDati2015()
		{
			if (AziendaAcquisizione == null)
			{
				foreach (Aziende a in ListaAziende.OrderBy(o => o.Codice))
				{
					if (!provider.swCompletataCU(a.Id, annoredditi).GetValueOrDefault())
					{
						if (swLD)
							provider.AcquisizioneDatiLD2015(a, null, this);
						if (swLA)
							provider.AcquisizioneDatiLA(a, this);
					}
					else
					{
						if (swLD || swLA)
							MessageBox.Show("Azienda " + a.RagionprineVane + " non acquisita poichè la certificazione risulta bloccata");
					}
					if (!provider.swCompletata(a.Id, AnnoRedditi).GetValueOrDefault())
					{
						if (swST)
						{
							if (AnnoRedditi < 2016)
								provider.AcquisizioneDatiST2015(a, this);
							else
							{
								switch (AnnoRedditi)
								{
									case 2016:
										provider.AcquisizioneDatiST2017(a, this);
										break;
									case 2017:
										provider.AcquisizioneDatiST2018(a, this);
										break;
									case 2018:
										provider.AcquisizioneDatiST2019(a, this);
										break;
									case 2019:
										provider.AcquisizioneDatiST2020(a, this);
										break;
									case 2020:
										provider.AcquisizioneDatiST2021(a, this);
										break;
									case 2021:
										provider.AcquisizioneDatiST2022(a, this);
										break;
									case 2022:
										provider.AcquisizioneDatiST2023(a, this);
										break;
									case 2023:
										provider.AcquisizioneDatiST2024(a, this);
										break;
									case 2024:
										provider.AcquisizioneDatiST2025(a, this);
										break;
								}
							}
						}
					}
				}
			}
			else
			{
				if (!provider.swCompletataCU(AziendaAcquisizione.Id, annoredditi).GetValueOrDefault())
				{
					if (swLD)
						provider.AcquisizioneDatiLD2015(AziendaAcquisizione, DipendenteAcquisizione, this);
					if (swLA)
						provider.AcquisizioneDatiLA(AziendaAcquisizione, this);
				}
				else
				{
					if (swLD || swLA)
						MessageBox.Show("Azienda " + AziendaAcquisizione.RagionprineVane + " non acquisita poichè la certificazione risulta bloccata");
				}
				if (!provider.swCompletata(AziendaAcquisizione.Id, AnnoRedditi).GetValueOrDefault())
				{
					if (swST)
						provider.AcquisizioneDatiST2015(AziendaAcquisizione, this);
				}
			}
		}

		/// <summary>
		/// Opens the print page for the current date and loads the studios only once, keeping them
		/// across visits. Years from 2015 use the newer print page and return at once. Older years
		/// use the earlier page, where 2014 shows the CU option and 2013 or earlier shows the CUD
		/// option.
		/// </summary>
		public void Stampe()
		{
			Pannello.Visibility = Visibility.Collapsed;
			DataStampa = DateTime.Now.Date;
			StringaAcquisizione = string.Empty;
			if (ListaStudi == null)
				ListaStudi = provider.GetStudi();
			if (AnnoRedditi >= 2015)
			{
				InfoPage.VediPage<UCDichiarazioniAnnualiStampe2015>(ListaUC, this);
				return;
			}
			InfoPage.VediPage<UCDichiarazioniAnnualiStampe>(ListaUC, this);
			if (AnnoRedditi > 2013)
			{
				swCUDVisible = Visibility.Hidden;
				swCUVisible = Visibility.Visible;
			}
			else
			{
				swCUVisible = Visibility.Hidden;
				swCUDVisible = Visibility.Visible;
			}
		}

		/// <summary>
		/// For CUD and CU printing, the model year search starts at AnnoRedditi + 1 and moves down
		/// while no model is found. For AnnoRedditi 2023 it checks 2024, then 2023, then 2022, and
		/// stops because 2022 &lt; 2023. The 770 print checks only the "Frontespizio" model for
		/// AnnoRedditi + 1, with no fallback.
		/// </summary>
		internal void Stampa()
		{
			StringaStampa = string.Empty;
			System.ComponentModel.BackgroundWorker bw = new BackgroundWorker();
			if (swCUDStampa)
			{
				int annoframmel = AnnoRedditi + 1;
				bool esistemod = esistemodello(annoframmel);
				while (!esistemod && annoframmel >= AnnoRedditi)
				{
					annoframmel--;
					esistemod = esistemodello(annoframmel);
				}
				if (esistemod)
				{
					AnnoModello = annoframmel;
					bw.DoWork += new DoWorkEventHandler(bw_Cud);
					bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaCUD);
					bw.RunWorkerAsync();
				}
				else
				{
					MessageBox.Show("Nessun modello da stampare");
				}
			}
			if (swCUStampa)
			{
				int annoframmel = AnnoRedditi + 1;
				bool esistemod = esistemodello(annoframmel);
				while (!esistemod && annoframmel >= AnnoRedditi)
				{
					annoframmel--;
					esistemod = esistemodello(annoframmel);
				}
				if (esistemod)
				{
					AnnoModello = annoframmel;
					bw.DoWork += new DoWorkEventHandler(bw_Cud);
					bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaCUD);
					bw.RunWorkerAsync();
				}
				else
				{
					MessageBox.Show("Nessun modello da stampare");
				}
			}
			// Before 2015 the single sw770Stampa flag starts the 770 print. From 2015 any of the
			// frontispiece, ST, SV, SX or SY flags starts it.
			if (annoredditi < 2015)
			{
				if (sw770Stampa)
				{
					int annoframmel = AnnoRedditi + 1;
					bool esistemod = esistemodello("Frontespizio", annoframmel);
					if (esistemod)
					{
						AnnoModello = annoframmel;
						bw.DoWork += new DoWorkEventHandler(bw_770);
						bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampa770);
						bw.RunWorkerAsync();
					}
					else
					{
						MessageBox.Show("Nessun modello da stampare");
					}
				}
			}
			else
			{
				if (swStampaFrontespizio || swStampaST || swStampaSV || swStampaSX || swStampaSY)
				{
					int annoframmel = AnnoRedditi + 1;
					bool esistemod = esistemodello("Frontespizio", annoframmel);
					if (esistemod)
					{
						AnnoModello = annoframmel;
						bw.DoWork += new DoWorkEventHandler(bw_770);
						bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampa770);
						bw.RunWorkerAsync();
					}
					else
					{
						MessageBox.Show("Nessun modello da stampare");
					}
				}
			}
		}

		/// <summary>
		/// Prints the 770 for the selected companies through bw_770Aziende. It needs a
		/// "Frontespizio" model for exactly AnnoRedditi + 1 and otherwise shows "Nessun modello da
		/// stampare".
		/// </summary>
		internal void Stampa770Aziende()
		{
			StringaStampa = string.Empty;
			BackgroundWorker bw = new BackgroundWorker();
			int annoframmel = AnnoRedditi + 1;
			bool esistemod = esistemodello("Frontespizio", annoframmel);
			if (esistemod)
			{
				AnnoModello = annoframmel;
				bw.DoWork += new DoWorkEventHandler(bw_770Aziende);
				bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampa770);
				bw.RunWorkerAsync();
			}
			else
			{
				MessageBox.Show("Nessun modello da stampare");
			}

		}

		/// <summary>
		/// Uses the same downward model-year search as the CU print and runs StampaCUPDF in the
		/// background. If no model is found within the three years, it returns without showing a
		/// message.
		/// </summary>
		internal void StampaPDFSingoli()
		{
			StringaStampa = string.Empty;
			System.ComponentModel.BackgroundWorker bw = new BackgroundWorker();
			{
				int annoframmel = AnnoRedditi + 1;
				bool esistemod = esistemodello(annoframmel);
				while (!esistemod && annoframmel >= AnnoRedditi)
				{
					annoframmel--;
					esistemod = esistemodello(annoframmel);
				}
				if (esistemod)
				{
					AnnoModello = annoframmel;
					bw.DoWork += new DoWorkEventHandler(bw_CuPDF);
					bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaCUD);
					bw.RunWorkerAsync();
				}
			}
		}

		/// <summary>
		/// The worker argument tells bw_Cu2015 which kind of CU to produce, and the model year
		/// search matches the one in Stampa.
		/// </summary>
		internal void StampaCU2015()
		{
			StringaStampa = string.Empty;
			System.ComponentModel.BackgroundWorker bw = new BackgroundWorker();
			for (int i = 0; i < 2; i++)
			{
				// Pass 0 prints the ordinary CU and pass 1 the synthetic one. Each pass runs only
				// if bridator flag is exactly true, so a null flag skips it.
				if ((i == 0 && swStampaCUOrdinaria == true) || (i > 0 && swStampaCUSintetica == true))
				{
					int annoframmel = AnnoRedditi + 1;
					bool esistemod = esistemodello(annoframmel);
					while (!esistemod && annoframmel >= AnnoRedditi)
					{
						annoframmel--;
						esistemod = esistemodello(annoframmel);
					}
					if (esistemod)
					{
						AnnoModello = annoframmel;
						bw.DoWork += new DoWorkEventHandler(bw_Cu2015);
						bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaCUD);
						if (i == 0)
							bw.RunWorkerAsync(TipoStampaCU.Ordinario);
						else
							bw.RunWorkerAsync(TipoStampaCU.Sintentico);
					}
					else
					{
						MessageBox.Show("Nessun modello da stampare");
					}
				}
			}
		}

		/// <summary>
		/// Works like StampaCU2015 but routes each pass to the per-company routine through
		/// bw_CuAziende.
		/// </summary>
		internal void StampaCUAziende()
		{
			StringaStampa = string.Empty;
			System.ComponentModel.BackgroundWorker bw = new BackgroundWorker();
			for (int i = 0; i < 2; i++)
			{
				if ((i == 0 && swStampaCUOrdinaria == true) || (i > 0 && swStampaCUSintetica == true))
				{
					int annoframmel = AnnoRedditi + 1;
					bool esistemod = esistemodello(annoframmel);
					while (!esistemod && annoframmel >= AnnoRedditi)
					{
						annoframmel--;
						esistemod = esistemodello(annoframmel);
					}
					if (esistemod)
					{
						AnnoModello = annoframmel;
						bw.DoWork += new DoWorkEventHandler(bw_CuAziende);
						bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaCUD);
						if (i == 0)
							bw.RunWorkerAsync(TipoStampaCU.Ordinario);
						else
							bw.RunWorkerAsync(TipoStampaCU.Sintentico);
					}
					else
					{
						MessageBox.Show("Nessun modello da stampare");
					}
				}
			}
		}

		internal void CaricaPercipiente(int idtestata, bool swld)
		{
			PercipienteCorrente = provider.GetPercipiente(idtestata, swld);
		}

		/// <summary>
		/// Shared completion handler for the CUD, CU and PDF workers. An error raised inside DoWork
		/// is rethrown here so it is not lost, and StringaStampa is cleared only when the work
		/// succeeded.
		/// </summary>
		private void FineStampaCUD(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null)
			{
				throw e.Error;
			}
			StringaStampa = string.Empty;
		}

		private void bw_Cud(object sender, DoWorkEventArgs e)
		{
			StampaCud();
		}

		private void bw_Cu(object sender, DoWorkEventArgs e)
		{
			StampaCU();
		}

		private void bw_CuPDF(object sender, DoWorkEventArgs e)
		{
			StampaCUPDF();
		}

		private void bw_Cu2015(object sender, DoWorkEventArgs e)
		{
			// The boxed argument is unboxed as a nullable value, so the worker must be started
			// with a TipoStampaCU value, or Value throws.
			TipoStampaCU? tipo = e.Argument as TipoStampaCU?;
			StampaCertificazioneUnica(tipo.Value);
		}

		private void bw_CuAziende(object sender, DoWorkEventArgs e)
		{
			TipoStampaCU? tipo = e.Argument as TipoStampaCU?;
			StampaCertificazioneUnicaAziende(tipo.Value);
		}

		/// <summary>
		/// Fits the text to exactly lunghezza characters, padding on the left or cutting from the
		/// end, then puts a space before each character. For example, "AB" with length 4 becomes "
		/// AB", and that gives "     A B", eight characters. A null text gives an empty string.
		/// </summary>
		private string scrivalternato(string testo, int lunghezza)
		{
			if (testo == null)
				return string.Empty;
			if (testo.Length < lunghezza)
				testo = testo.PadLeft(lunghezza);
			else
				testo = testo.Substring(0, lunghezza);
			System.Text.StringBuilder str = new System.Text.StringBuilder(string.Empty);
			for (int i = 0; i < lunghezza; i++)
			{
				str.Append(" " + testo[i].ToString());
			}
			return str.ToString();
		}

		/// <summary>
		/// After deleting the header, the CUD list is reloaded for AziendaCorrente and AnnoRedditi,
		/// so the grid no longer shows the removed row.
		/// </summary>
		public void CancellaTestata(int idtestata)
		{
			provider.CancellaTestata(idtestata);
			ListaCud = provider.GetElencoCud(AziendaCorrente.Id, AnnoRedditi);
		}

		/// <summary>
		/// Deletes only the rows the user ticked, passing each row's swCU flag so the provider
		/// knows which kind of return to delete. The list is reloaded even when the user answers
		/// No.
		/// </summary>
		internal void CancellaDichiarazioni()
		{
			MessageBoxResult res = MessageBox.Show("Confermi la cancellazione di tutta i quadri compilati per le ditte selezionate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
			if (res == MessageBoxResult.Yes)
			{
				foreach (DatoDichiarazione d in DatiElencoDichiarazioni.Where(x => x.Selezionato))
				{
					provider.CancellaDichiarazione(d.Id, AnnoRedditi, d.swCU);
				}
			}
			DatiElencoDichiarazioni = provider.GetElencoDichiarazioni(AnnoRedditi, StudioCorrente.Id);
		}

		/// <summary>
		/// Loads the returns for the income year and the current studio, and keeps their count for
		/// display.
		/// </summary>
		internal void GetElencoDichiarazioni()
		{
			DatiElencoDichiarazioni = provider.GetElencoDichiarazioni(AnnoRedditi, StudioCorrente.Id);
			TotaleDichiarazioniElenco = DatiElencoDichiarazioni.Count();
		}

		/// <summary>
		/// The report title adds the income year straight after "Elenco Dichiarazioni" with no
		/// space between them, and the report opens as a modal dialog.
		/// </summary>
		public void StampaElencoDichiarazioni()
		{
			List<ParametriReport> parametri = new List<ParametriReport>();
			parametri.Add(new ParametriReport { Nome = "Intestazione", Valore = "Elenco Dichiarazioni" + AnnoRedditi.ToString() });
			ElsatixRepo DiaRep = new ElsatixRepo("DichiarazioniAnnuali", DatiElencoDichiarazioni, "ElencoDichiarazioni.rdlc", parametri);
			DiaRep.ShowDialog();
		}

		/// <summary>
		/// Both lists come from AziendaFile, not from AziendaCorrente, so a company file must be
		/// chosen first.
		/// </summary>
		public void CaricaDatiInfo()
		{
			ListaCud = provider.GetElencoCud(AziendaFile.Id, AnnoRedditi);
			ListaLA = provider.GetElencoLA(AziendaFile.Id, AnnoRedditi);
		}

		/// <summary>
		/// Clears swFileCU before the shared setup, so the telematic page opens in its non-CU mode.
		/// </summary>
		public void FileTelematico()
		{
			swFileCU = false;
			inizializzauctelematico();
		}

		/// <summary>
		/// The studios are reloaded on each visit. When a current company exists, its studio
		/// becomes StudioCorrente and the company becomes AziendaFile. First throws if the provider
		/// returns a studio id that is not in the list. With no current company, the first studio
		/// is used.
		/// </summary>
		private void inizializzauctelematico()
		{
			Pannello.Visibility = Visibility.Collapsed;
			InfoPage.VediPage<UCFileTelematico>(ListaUC, this);
			StringaAcquisizione = string.Empty;
			ListaStudi = provider.GetStudi();
			if (AziendaCorrente != null)
			{
				StudioCorrente = ListaStudi.First(x => x.Id == provider.GetIdStudio(AziendaCorrente.Id));
				AziendaFile = AziendaCorrente;
			}
			else
				StudioCorrente = ListaStudi.First();
			ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
		}
	}
}
