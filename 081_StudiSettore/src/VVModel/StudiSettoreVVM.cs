/*
 * Drives the studies-of-sector print page. The constructor loads the companies, selects the
 * current company and its activities, defaults the year to the previous one and fills the print
 * types. The print command derives DalMese/AlMese from the year and dispatches on the chosen
 * type's code to one loader. That loader disables the button, gets rows from the provider, sorts
 * them, builds header parameters and opens an ElsatixRepo window on an .rdlc report. Every loader
 * reads StudiSettoreCorrente and reports status through the bound Riga and btnIsEnabled.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using StudiSettore.DataAccess;
using StudiSettore.Model;
using Controlli.Sintesi;
using Libreria;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using System.ComponentModel.Design;
using Libreria.GestioneTabelle;
using Main;
using GestioneAnagrafica.DataAccess;

namespace StudiSettore.VVModel
{
    public class StudiSettoreVVM : ZENRELORModel
	{
		ObservableCollection<StudiSettore.Model.Aziende> listaaziende;
		ObservableCollection<Attivita> listaattivita;
		/// <summary>
		/// Current selection read by every loader; the constructor creates it before anything sets
		/// its Azienda.
		/// </summary>
		StudiSettore.Model.StudiSettore StudiSettorecorrente;
		/// <summary>
		/// Status text bound to the page: set to "Inizio calcolo" before each provider call and
		/// emptied once the rows are back.
		/// </summary>
		string riga;
		ObservableCollection<Tabelle> listatipistampa;
		/// <summary>
		/// False while a report is being built; it returns to true only after the report window
		/// closes.
		/// </summary>
		bool btnisenabled;
		StudiSettoreProvider provider;

		/// <summary>
		/// Both commands use a can-execute that always returns true, so availability is not decided
		/// by the commands.
		/// </summary>
		public DelegateCommand StampaCommand { get; private set; }
		public DelegateCommand ChiudiCommand { get; private set; }	

		public ObservableCollection<Model.Aziende> ListaAziende
        {
			get { return listaaziende; }
			set
            {
				listaaziende = value;
				OnPropertyChanged("ListaAziende");
            }
        }

        public ObservableCollection<Attivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public StudiSettore.Model.StudiSettore StudiSettoreCorrente
		{
			get { return	StudiSettorecorrente; }
			set
			{
				StudiSettorecorrente = value;
				OnPropertyChanged("StudiSettoreCorrente");
			}

		}

		public string Riga
		{
			get { return riga; }
			set
			{
				riga = value;
				OnPropertyChanged("Riga");
			}
		}

		public ObservableCollection<Tabelle> ListaTipiStampa
		{
			get { return listatipistampa; }
			set
			{
				listatipistampa = value;
				OnPropertyChanged("ListaTipiStampa");
			}
		}

		public bool btnIsEnabled
		{
			get { return btnisenabled; }
			set
			{
				btnisenabled = value;
				OnPropertyChanged("btnIsEnabled");
			}
		}

        public StudiSettoreVVM(StudiSettoreProvider provider)
		{
			this.provider = provider;

			int anno;

			// Defaults to the year before the current one: a DateTime.Today.Year of Y gives Y-1.
			anno = DateTime.Today.Year - 1;

			// With no current company (null or 0), the search dialog can store a choice in
			// InfoGlobali before the lookup below; cancelling leaves InfoGlobali unchanged.
			if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
				RicercaAziende();

			ListaAziende = provider.CaricaAziende();

			StudiSettoreCorrente = new StudiSettore.Model.StudiSettore();

			// Matches Id against the global id; when nothing matches, Azienda stays null,
			// activities are not loaded and printing later returns at once.
			StudiSettoreCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente);

			if (StudiSettoreCorrente.Azienda != null)
				CaricaAttivita();		

			StudiSettoreCorrente.Anno = anno;

			StampaCommand = new DelegateCommand(o => StampaStudiSettore(), o => true);
			ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);

			// These codes must match the cases in StampaStudiSettore; the first entry, "Q",
			// becomes the default selection.
			ListaTipiStampa = new ObservableCollection<Tabelle>();
			ListaTipiStampa.Add(new Tabelle() { Codice = "Q", Descrizione = "Dettaglio qualifiche" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Dettaglio centri di costo" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "M", Descrizione = "Dettaglio mansioni" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Costo ridotto apprendisti" });
			ListaTipiStampa.Add(new Tabelle() { Codice = "I", Descrizione = "ISA 2020" });
			StudiSettoreCorrente.TipoStampa = ListaTipiStampa.First();

			btnIsEnabled = true;
		}

		#region Ricerca
		/// <summary>
		/// Shows the modal company search. A null result means nothing was chosen, and the globals
		/// are left as they were.
		/// </summary>
		public void RicercaAziende()
		{
			WPFRicercaAzienda wpfricercaazienda = new WPFRicercaAzienda();
			GestioneAnagrafica.Model.Aziende azienda = wpfricercaazienda.ShowDialog();

			if (azienda == null)
				return;

			InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
			InfoGlobali.AziendaCorrente = azienda.RagionprineVane;
		}
		#endregion

		public void StampaStudiSettore()
        {
			// Every report writes the company's name into bridator header, so nothing is printed
			// without a company.
			if (StudiSettoreCorrente.Azienda == null)
				return;

			// The period always spans the whole selected year as yyyymm values: year YYYY gives
			// YYYY01 to YYYY12, replacing any earlier values.
			StudiSettoreCorrente.DalMese = StudiSettoreCorrente.Anno * 100 + 1;
			StudiSettoreCorrente.AlMese = StudiSettoreCorrente.Anno * 100 + 12;

			// A code not listed here prints nothing.
			switch (StudiSettorecorrente.TipoStampa.Codice)
            {
				case "Q":
					CaricaStudiSettoreQualifiche();
					break;

				case "C":
					CaricaStudiSettoreCentriCosto();
					break;

				case "M":
					CaricaStudiSettoreMansioni();
					break;

				case "A":
					CaricaStudiSettoreApprendisti();
					break;

				case "I":
					CaricaStudiSettoreISA2020();
					break;

			}
		}

		/// <summary>
		/// Qualification report: disables the button, loads rows for StudiSettoreCorrente from the
		/// provider, sorts them and shows StudiSettoreQualifiche.rdlc. The button is enabled again
		/// only after the modal window closes.
		/// </summary>
		private void CaricaStudiSettoreQualifiche()
        {
			btnIsEnabled = false;

			Riga = "Inizio calcolo";

			var listastudisettoreQ = provider.CaricaStudiSettoreQualifiche(StudiSettoreCorrente, this);

			// The report receives bridator rows sorted by qualification, then level, then sex.
			listastudisettoreQ = new ObservableCollection<StudiSettoreQualifiche>(listastudisettoreQ.OrderBy(o => o.DescrizioneQualifica).ThenBy(o => o.Livello).ThenBy(o => o.Sesso));

			Riga = string.Empty;

			// Intestazione carries the company name and Intestazione1 carries the title with the
			// year; the cost-centre, duty and apprentice loaders build the same pair.
			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione";
			par.Valore = "Azienda " + StudiSettoreCorrente.Azienda.RagionprineVane;
			lpr.Add(par);
			ParametriReport par1 = new ParametriReport();
			par1.Nome = "Intestazione1";
			par1.Valore = "Elenco qualifiche per studi di settore del " + StudiSettoreCorrente.Anno.ToString();
			lpr.Add(par1);

			ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreQ, "StudiSettoreQualifiche.rdlc", lpr);

			finestra.ShowDialog();
			btnIsEnabled = true;
		}

		/// <summary>
		/// Same flow as the qualification report, with rows ordered only by cost-centre description
		/// (null descriptions sort first) and shown through StudiSettoreCentriCosto.rdlc.
		/// </summary>
		private void CaricaStudiSettoreCentriCosto()
		{
			btnIsEnabled = false;

			Riga = "Inizio calcolo";

			var listastudisettoreCdC = provider.CaricaStudiSettoreCentriCosto(StudiSettoreCorrente, this);

			listastudisettoreCdC = new ObservableCollection<StudiSettoreCentriCosto>(listastudisettoreCdC.OrderBy(o => o.DescrizioneCentroCosto));

			Riga = string.Empty;

			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione";
			par.Valore = "Azienda " + StudiSettoreCorrente.Azienda.RagionprineVane;
			lpr.Add(par);
			ParametriReport par1 = new ParametriReport();
			par1.Nome = "Intestazione1";
			par1.Valore = "Elenco centri di costo per studi di settore del " + StudiSettoreCorrente.Anno.ToString();
			lpr.Add(par1);

			ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreCdC, "StudiSettoreCentriCosto.rdlc", lpr);

			finestra.ShowDialog();
			btnIsEnabled = true;
		}

		/// <summary>
		/// Same flow, with rows sorted by description, then level, then sex, and shown through
		/// StudiSettoreMansioni.rdlc.
		/// </summary>
		private void CaricaStudiSettoreMansioni()
		{
			btnIsEnabled = false;

			Riga = "Inizio calcolo";

			var listastudisettoreM = provider.CaricaStudiSettoreMansioni(StudiSettoreCorrente, this);

			listastudisettoreM = new ObservableCollection<StudiSettoreMansioni>(listastudisettoreM.OrderBy(o => o.Descrizione).ThenBy(o => o.Livello).ThenBy(o => o.Sesso));

			Riga = string.Empty;

			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione";
			par.Valore = "Azienda " + StudiSettoreCorrente.Azienda.RagionprineVane;
			lpr.Add(par);
			ParametriReport par1 = new ParametriReport();
			par1.Nome = "Intestazione1";
			par1.Valore = "Elenco mansioni per studi di settore del " + StudiSettoreCorrente.Anno.ToString();
			lpr.Add(par1);

			ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreM, "StudiSettoreMansioni.rdlc", lpr);

			finestra.ShowDialog();
			btnIsEnabled = true;
		}

		/// <summary>
		/// Same flow for apprentices, with rows ordered by ProgressivoAssunzione and shown through
		/// StudiSettoreApprendisti.rdlc.
		/// </summary>
		private void CaricaStudiSettoreApprendisti()
		{
			btnIsEnabled = false;

			Riga = "Inizio calcolo";

			var listastudisettoreM = provider.CaricaStudiSettoreApprendisti(StudiSettoreCorrente, this);

			listastudisettoreM = new ObservableCollection<StudiSettoreApprendisti>(listastudisettoreM.OrderBy(o=>o.ProgressivoAssunzione));

			Riga = string.Empty;

			List<ParametriReport> lpr = new List<ParametriReport>();
			ParametriReport par = new ParametriReport();
			par.Nome = "Intestazione";
			par.Valore = "Azienda " + StudiSettoreCorrente.Azienda.RagionprineVane;
			lpr.Add(par);
			ParametriReport par1 = new ParametriReport();
			par1.Nome = "Intestazione1";
			par1.Valore = "Elenco apprendisti per studi di settore del " + StudiSettoreCorrente.Anno.ToString();
			lpr.Add(par1);

			ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreM, "StudiSettoreApprendisti.rdlc", lpr);

			finestra.ShowDialog();
			btnIsEnabled = true;
		}

		/// <summary>
		/// ISA report: the provider returns one ISA2020 summary instead of a row list. Its scalar
		/// values become report parameters, and its ListaCollaboratori becomes the report's data
		/// source.
		/// </summary>
		private void CaricaStudiSettoreISA2020()
		{
			btnIsEnabled = false;

			Riga = "Inizio calcolo";

			var listastudisettoreC = provider.CaricaISA2020(this);


			Riga = string.Empty;

			List<ParametriReport> lpr = new List<ParametriReport>();

			// This report names its header parameters Azienda and Intestazione, unlike the
			// Intestazione/Intestazione1 pair used by the other reports.
			ParametriReport par = new ParametriReport();
			par.Nome = "Azienda";
			par.Valore = "Azienda: " + StudiSettoreCorrente.Azienda.RagionprineVane;
			lpr.Add(par);

			par = new ParametriReport();
			par.Nome = "Intestazione";
			// Titles the report with the following year and cites the reference year: an Anno of
			// YYYY gives "ISA (YYYY+1) (Rif.anno YYYY)", each year padded to four digits.
			par.Valore = "ISA " + (StudiSettoreCorrente.Anno + 1).ToString("0000") + " (Rif.anno " + StudiSettoreCorrente.Anno.ToString("0000") + ")";
			lpr.Add(par);

			// Each summary value is passed as its default ToString text, so decimal formatting
			// follows the current culture.
			par = new ParametriReport();
			par.Nome = "A01";
			par.Valore = listastudisettoreC.A01.ToString();
			lpr.Add(par);
					
			par = new ParametriReport();
			par.Nome = "A02";
			par.Valore = listastudisettoreC.A02.ToString();
			lpr.Add(par);
			
			par = new ParametriReport();
			par.Nome = "A03";
			par.Valore = listastudisettoreC.A03.ToString();
			lpr.Add(par);
			
			par = new ParametriReport();
			par.Nome = "A12";
			par.Valore = listastudisettoreC.A12.ToString();
			lpr.Add(par);
			
			par = new ParametriReport();
			par.Nome = "E02";
			par.Valore = listastudisettoreC.E02.ToString();
			lpr.Add(par);

			par = new ParametriReport();
			par.Nome = "E03";
			par.Valore = listastudisettoreC.E03.ToString();
			lpr.Add(par);
					
			par = new ParametriReport();
			par.Nome = "E04";
			par.Valore = listastudisettoreC.E04.ToString();
			lpr.Add(par);

			par = new ParametriReport();
			par.Nome = "E05";
			par.Valore = listastudisettoreC.E05.ToString();
			lpr.Add(par);


			// When swRichiamoEsterno is set, the report is written as a PDF and the window is
			// closed without being shown; otherwise it opens as a modal dialog.
			if (StudiSettorecorrente.swRichiamoEsterno)
			{
				ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreC.ListaCollaboratori, "StudiSettoreISA2020.rdlc", lpr);

				finestra.NomeExport = "ISA2020";
				// The company code is padded to four digits, so Codice 7 gives folder "Azienda
				// 0007" under StampeExport on the shared path, followed by a four-digit year
				// folder.
				finestra.PathExport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\Azienda " + StudiSettoreCorrente.Azienda.Codice.ToString("0000") + "\\" + StudiSettoreCorrente.Anno.ToString("0000");
				finestra.ShowPDF();
				finestra.Close();
			}
			else
			{
				ElsatixRepo finestra = new ElsatixRepo("StudiSettore", listastudisettoreC.ListaCollaboratori, "StudiSettoreISA2020.rdlc", lpr);

				finestra.ShowDialog();
			}

			btnIsEnabled = true;
		}

		/// <summary>
		/// Asks InfoGlobali to close the page named "StudiSettore", the same name given to every
		/// report window.
		/// </summary>
		public void ChiudiPage()
		{
			InfoGlobali.ChiudiPagina("StudiSettore");
		}

		/// <summary>
		/// Reloads activities for the selected company by its Codice, not its Id. Azienda must be
		/// non-null, and both callers, the constructor and the company box losing focus, check this
		/// first.
		/// </summary>
		public void CaricaAttivita()
		{
			ListaAttivita = RicercaAttivitaProvider.GetAttivita(StudiSettorecorrente.Azienda.Codice);
		}
	}
}
