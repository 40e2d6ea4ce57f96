/*
 * Presents pension fund quota records (DatoFondo) per employer and fund for a chosen period, and
 * turns them into report dialogs or a spreadsheet file. The constructor loads funds, employers,
 * profiles and the current month's quotas through QuoteFondoProvider, selects the monthly period
 * and wires the two commands. PreparaStampa, run by VisualizzaCommand, reloads ListaQuote for the
 * period and rebuilds the employer print list. Picking AziendaStampaCorrente then fills the fund
 * print list from that data. Stampa either reloads with the employer and fund filters or filters
 * the loaded list in memory, and then shows a report or builds the file through FileFoncer.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Controlli.Command;
using System.Windows.Input;
using System.Windows;
using System.IO;
using System.Collections.ObjectModel;
using System.Reflection;
using Libreria;
using QuoteFondo.Model;
using Main;
using QuoteFondo.DataAccess;
using QuoteFondo.CommandUser;
using QuoteFondo.Extension;
using Libreria.GestioneTabelle;

namespace QuoteFondo.VVModel
{
    /// <summary>
    /// Screen state for the quota listing. Setters raise OnPropertyChanged with the property name
    /// so that bound views refresh, and several setters also reset the print selections listed
    /// below.
    /// </summary>
    public class QuoteFondoVVM : ZENRELORModel
    {

        #region Proprietà

        /// <summary>
        /// Assigned once in the constructor and used by PreparaStampa and the filtered branch of
        /// Stampa to reload quotas.
        /// </summary>
        private QuoteFondoProvider provider;

        /// <summary>
        /// Only read by the filtered branch of Stampa: when true, that branch always uses the
        /// activity report layout, whatever the month range. The constructor sets it to false.
        /// </summary>
        private bool swattivita;
        public bool swAttivita
        {
            get { return swattivita; }
            set { swattivita = value; OnPropertyChanged("swAttivita"); }
        }

        private ObservableCollection<ProfiloFondo> profilifondi;
        public ObservableCollection<ProfiloFondo> ProfiliFondi
        {
            get { return profilifondi; }
            set { profilifondi = value; OnPropertyChanged("ProfiliFondi"); }
        }
   
        private ObservableCollection<Model.Azienda> listaaziende;
        public ObservableCollection<Model.Azienda> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private Model.Azienda aziendastampacorrente;
        public Model.Azienda AziendaStampaCorrente
        {
            get { return aziendastampacorrente; }
            set
            {
                aziendastampacorrente = value;

                // The existing collection is cleared and refilled in place rather than replaced.
                // It gets one entry per distinct fund id among the ListaQuote rows of this
                // employer, each looked up in ListaFondi, and an id with no match adds null. For
                // example, rows with fund ids 2, 2 and 7 give two entries. Setting null leaves the
                // list empty.
                listafondistampa.Clear();
                if (aziendastampacorrente != null)
                    foreach (var item in ListaQuote.Where(x => x.IdAzienda == aziendastampacorrente.Id).Select(x => x.Fondo.Id).Distinct())
                        listafondistampa.Add(ListaFondi.FirstOrDefault(x => x.Id == item));

                OnPropertyChanged("AziendaStampaCorrente");
                OnPropertyChanged("ListaFondiStampa");

            }
        }
     
        private Fondo fondostampacorrente;
        public Fondo FondoStampaCorrente
        {
            get { return fondostampacorrente; }
            set { fondostampacorrente = value; OnPropertyChanged("FondoStampaCorrente"); }
        }
      
        /// <summary>
        /// Created at declaration so the Clear calls in the setters work before any assignment. Its
        /// own setter raises no notification; views learn of a new list only when another setter
        /// notifies ListaFondiStampa.
        /// </summary>
        private ObservableCollection<Fondo> listafondistampa = new ObservableCollection<Fondo>();
        public ObservableCollection<Fondo> ListaFondiStampa
        {
            get { return listafondistampa; }
            set { listafondistampa = value; }
        }
      
        private ObservableCollection<Model.Azienda> listaaziendestampa = new ObservableCollection<Model.Azienda>();   

        public ObservableCollection<Model.Azienda> ListaAziendeStampa
        {
            get { return listaaziendestampa; }
            set { listaaziendestampa = value; OnPropertyChanged("ListaAziendeStampa"); }
        }
     
        private ObservableCollection<Tabelle> tipoperiodostampa;
        public ObservableCollection<Tabelle> TipoPeriodoStampa
        {
            get { return tipoperiodostampa; }
            set 
            { 
                // Setting this resets both print lists, because any period-based selection becomes
                // stale.
                tipoperiodostampa = value; 
                OnPropertyChanged("TipoPeriodoStampa");
                listaaziendestampa.Clear();
                OnPropertyChanged("ListaAziendeStampa");
                listafondistampa.Clear();
                OnPropertyChanged("ListaFondiStampa");

            }
        }
       
        private ObservableCollection<Tabelle> tipotrimestri;
        public ObservableCollection<Tabelle> TipoTrimestri
        {
            get { return tipotrimestri; }
            set
            {
                // Same reset of both print lists as TipoPeriodoStampa.
                tipotrimestri = value;
                OnPropertyChanged("TipoTrimestri");
                listaaziendestampa.Clear();
                OnPropertyChanged("ListaAziendeStampa");
                listafondistampa.Clear();
                OnPropertyChanged("ListaFondiStampa");
            }
        }

        private ObservableCollection<Fondo> listafondi;
        public ObservableCollection<Fondo> ListaFondi
        {
            get { return listafondi; }
            set { listafondi = value; OnPropertyChanged("ListaFondi"); }
        }

        private Tabelle periodoelenco;
        public Tabelle PeriodoElenco
        {
            get { return periodoelenco; }
            set 
            {
                // Both print lists are replaced with new empty collections, not cleared.
                // Selections made for the previous period therefore disappear until PreparaStampa
                // or AziendaStampaCorrente fills them again.
                listaaziendestampa = new ObservableCollection<Model.Azienda>();
                listafondistampa = new ObservableCollection<Fondo>();
            
                periodoelenco = value; 
                OnPropertyChanged("PeriodoElenco");
                OnPropertyChanged("ListaAziendeStampa");
                OnPropertyChanged("ListaFondiStampa");
            }
        }

        private Tabelle tipoelenco;
        public Tabelle TipoElenco
        {
            get { return tipoelenco; }
            set { tipoelenco = value; OnPropertyChanged("TipoElenco"); }
        }

        private Fondo filtrofondo;
        public Fondo FiltroFondo
        {
            get { return filtrofondo; }
            set { filtrofondo = value; OnPropertyChanged("FiltroFondo"); }
        }

        /// <summary>
        /// Month number, from 1 to 12. It drives the "M" period and every date FileFoncer builds,
        /// and the DateTime constructor throws for values outside that range.
        /// </summary>
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        /// <summary>
        /// Replaced as a whole by PreparaStampa and Stampa. AziendaStampaCorrente and the
        /// unfiltered branch of Stampa filter whatever was loaded last.
        /// </summary>
        private ObservableCollection<DatoFondo> listaquote;
        public ObservableCollection<DatoFondo> ListaQuote
        {
            get { return listaquote; }
            set { listaquote = value; OnPropertyChanged("ListaQuote"); }
        }

        /// <summary>
        /// Its Id is a 1-based period number: the quarter for "T" and the two-month block for "B".
        /// PreparaStampa and Stampa read it without a null check in those two cases.
        /// </summary>
        private Tabelle trimestrefiltro;
        public Tabelle TrimestreFiltro
        {
            get { return trimestrefiltro; }
            set { trimestrefiltro = value; OnPropertyChanged("TrimestreFiltro"); }
        }

        private Fondo fondofiltro;
        public Fondo FondoFiltro
        {
            get { return fondofiltro; }
            set
            {
                fondofiltro = value;

                // A non-null filter writes null into the print selection and both print list
                // fields directly, bypassing their setters, and then notifies all of them.
                // Clearing the filter with null leaves them as they were.
                if (fondofiltro != null)
                {
                    fondostampacorrente = null;
                    aziendastampacorrente = null;
                    listaaziendestampa = null;
                    listafondistampa = null;
                }

                OnPropertyChanged("FondoFiltro");
                OnPropertyChanged("FondoStampaCorrente");
                OnPropertyChanged("AziendaStampaCorrente");
                OnPropertyChanged("ListaAziendeStampa");
                OnPropertyChanged("ListaFondiStampa");

            }
        }

        private Model.Azienda aziendafiltro;
        public Model.Azienda AziendaFiltro
        {
            get { return aziendafiltro; }
            set
            {
                aziendafiltro = value;

                // Same reset as FondoFiltro. A non-null employer filter also makes
                // AbilitaVisualizzaCommand return false and AbilitaStampaCommand return true.
                if (aziendafiltro != null)
                {
                    fondostampacorrente = null;
                    aziendastampacorrente = null;
                    listaaziendestampa = null;
                    listafondistampa = null;
                }

                OnPropertyChanged("AziendaStampaCorrente");
                OnPropertyChanged("FondoStampaCorrente");
                OnPropertyChanged("ListaAziendeStampa");
                OnPropertyChanged("ListaFondiStampa");
                OnPropertyChanged("AziendaFiltro");
            }
        }
        #endregion

        #region Comandi

        /// <summary>
        /// Comando visualizza
        /// </summary>
        public DelegateCommand VisualizzaCommand { get; private set; }

        /// <summary>
        /// Comando stampa
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }

        #endregion

        #region Costruttore

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="provider"></param>
        public QuoteFondoVVM(QuoteFondoProvider provider)
        {
            // Month and year must be set first, because GetListaQuote below reads them.
            MeseCorrente = InfoGlobali.MeseCorrente;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            // The period table must exist before PeriodoElenco picks its "M" entry. First throws
            // if no entry has that code.
            TipoPeriodoStampa = new ObservableCollection<Tabelle>();
            TipoPeriodoStampa.Add(new Tabelle() { Codice = "M", Descrizione = "Mensile" });
            TipoPeriodoStampa.Add(new Tabelle() { Codice = "T", Descrizione = "Trimestrale" });
            TipoPeriodoStampa.Add(new Tabelle() { Codice = "B", Descrizione = "Bimestrale" });
            TipoPeriodoStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Annuale" });

            this.provider = provider;

            ListaFondi = provider.GetFondi();
            // PeriodoElenco has to be set before either command can run, since PreparaStampa and
            // Stampa switch on its Codice.
            PeriodoElenco = TipoPeriodoStampa.First(x => x.Codice == "M");
            ListaQuote = provider.GetListaQuote(MeseCorrente, AnnoCorrente);
            ListaAziende = provider.GetAziende();
            ListaAziendeStampa = new ObservableCollection<Azienda>();
            // Each DelegateCommand gets an execute delegate and a can-execute delegate; the second
            // one decides whether the bound control is enabled.
            VisualizzaCommand = new DelegateCommand(o => PreparaStampa(), z => AbilitaVisualizzaCommand());
            StampaCommand = new DelegateCommand(o => Stampa(), z => AbilitaStampaCommand());
            ProfiliFondi = provider.GetProfili();
            swAttivita = false;
        }

        #endregion

        #region Metodi privati

        private bool AbilitaVisualizzaCommand()
        {
            // The list can be reloaded only when no employer or fund filter is set. With a filter,
            // Stampa loads bridator own data.
            var abilita = AziendaFiltro == null && FondoFiltro == null;
            return abilita;
        }

        private bool AbilitaStampaCommand()
        {
            // An employer filter alone is enough. Without it, both print selections are needed,
            // because the unfiltered branch of Stampa reads Descrizione from both. A fund filter
            // alone does not enable printing.
            var abilita = (AziendaFiltro != null) || (AziendaStampaCorrente != null && FondoStampaCorrente != null);
            return abilita;
        }

        #endregion
      
        internal void PreparaStampa()
        {
            // The period code maps to a month range. For "T" with Id 3, (3-1)*3+1 gives month 7
            // and the range is 7 to 9. For "B" with Id 3, (3-1)*2+1 gives month 5 and the range is
            // 5 to 6. "A" covers the whole year. The null arguments ask for every employer and
            // fund. An unknown code leaves ListaQuote unchanged.
            switch (PeriodoElenco.Codice)
            {
                case "M":
                    ListaQuote = provider.GetListaQuote(MeseCorrente, AnnoCorrente);
                    break;
                case "T":
                    int mes = (TrimestreFiltro.Id - 1) * 3 + 1;
                    ListaQuote = provider.GetListaQuote(mes, mes + 2, AnnoCorrente, null, null);
                    break;
                case "B":
                    int mesb = (TrimestreFiltro.Id - 1) * 2 + 1;
                    ListaQuote = provider.GetListaQuote(mesb, mesb + 1, AnnoCorrente, null, null);
                    break;
                case "A":
                    ListaQuote = provider.GetListaQuote(1, 12, AnnoCorrente, null, null);
                    break;
            }

            // The print lists are reset because the newly loaded data may contain different
            // employers and funds.
            ListaFondiStampa = new ObservableCollection<Fondo>();
            ListaAziendeStampa = new ObservableCollection<Azienda>();
            // Rows are sorted by Dipendente and then by Mese before being shown or printed.
            ListaQuote = new ObservableCollection<DatoFondo>(ListaQuote.OrderBy(x => x.Dipendente).ThenBy(x => x.Mese));

            ListaAziendeStampa = new ObservableCollection<Azienda>();
            // One entry per distinct IdAzienda in the loaded rows, looked up in ListaAziende. An
            // id with no match adds null.
            foreach (var item in ListaQuote.Select(x => x.IdAzienda).Distinct())
                ListaAziendeStampa.Add(ListaAziende.FirstOrDefault(x => x.Id == item));
        }

        /// <summary>
        /// Stampa
        /// </summary>
        private void Stampa()
        {
            // The previous cursor override is kept so that it can be restored both at the end and
            // on the early return after the file is created.
            Cursor prev = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            // With an employer filter, data is reloaded from the provider using both filters.
            // Otherwise, the rows from the last PreparaStampa are filtered by the print
            // selections.
            if (AziendaFiltro != null)
            {
                int mesiniziali = 0;
                int mesifinali = 0;
                // Uses the same month mapping as PreparaStampa. "M" makes start and end equal, and
                // that later selects the single-month layout. An unknown code leaves both values
                // at 0.
                switch (PeriodoElenco.Codice)
                {
                    case "M":
                        mesiniziali = MeseCorrente;
                        mesifinali = MeseCorrente;
                        break;
                    case "T":
                        mesiniziali = (TrimestreFiltro.Id - 1) * 3 + 1;
                        mesifinali = mesiniziali + 2;
                        break;
                    case "B":
                        mesiniziali = (TrimestreFiltro.Id - 1) * 2 + 1;
                        mesifinali = mesiniziali + 1;
                        break;
                    case "A":
                        mesiniziali = 1;
                        mesifinali = 12;
                        break;
                }

                ListaQuote = provider.GetListaQuote(mesiniziali, mesifinali, AnnoCorrente, AziendaFiltro, FondoFiltro);

                // For these two Covip values, the user can build the spreadsheet file instead of a
                // report. Answering No falls through to the normal report.
                if (FondoFiltro != null && (FondoFiltro.Covip == 107 || FondoFiltro.Covip == 164))
                {
                    var res = MessageBox.Show("Creazione file telematico?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (res == MessageBoxResult.Yes)
                    {
                        FileFoncer();
                        Mouse.OverrideCursor = prev;
                        return;
                    }
                }
                // Without a fund filter, the report covers all funds, so only rows whose fund has
                // swEscludiStampaCumulativa not equal to true are kept.
                if (FondoFiltro == null)
                  ListaQuote = new ObservableCollection<DatoFondo>(ListaQuote.Where(z => z.Fondo.swEscludiStampaCumulativa != true));

                List<ParametriReport> parametri = new List<ParametriReport>();
                if (AziendaFiltro != null)
                {
                    parametri.Add(new ParametriReport { Nome = "RSAzienda", Valore = AziendaFiltro.Descrizione });
                    parametri.Add(new ParametriReport { Nome = "CFAzienda", Valore = AziendaFiltro.PartitaIva });
                }
                else
                {
                    parametri.Add(new ParametriReport { Nome = "RSAzienda", Valore = string.Empty });
                    parametri.Add(new ParametriReport { Nome = "CFAzienda", Valore = string.Empty });
                }
                // The fund parameter comes from the print selection, not from FondoFiltro, so it
                // is empty when no print fund is chosen.
                parametri.Add(new ParametriReport { Nome = "Fondo", Valore = FondoStampaCorrente == null ? string.Empty : FondoStampaCorrente.Descrizione });
                parametri.Add(new ParametriReport { Nome = "Anno", Valore = AnnoCorrente.ToString() });

                ElsatixRepo repo = null;
                if (!swAttivita)
                {
                    // Layout choice: the activity layout when swAttivita is set. Otherwise, the
                    // multi-month layout for "T", "B" and "A", whose start and end differ, and the
                    // single-month layout for "M".
                    if (mesiniziali != mesifinali)
                        repo = new ElsatixRepo("QuoteFondo", ListaQuote, "QuoteFondoPlurimensili.rdlc", parametri);
                    else
                        repo = new ElsatixRepo("QuoteFondo", ListaQuote, "QuoteFondoPreviambiente.rdlc", parametri);
                }
                else
                    repo = new ElsatixRepo("QuoteFondo", ListaQuote, "QuoteFondoAttivitaPreviambiente.rdlc", parametri);

                repo.ShowDialog();
            }
            else
            {
                // The employer and fund print selections filter the in-memory ListaQuote. If
                // neither is set, the report receives the empty collection.
                ObservableCollection<DatoFondo> risultati = new ObservableCollection<DatoFondo>();
                if (AziendaStampaCorrente != null)
                    risultati = new ObservableCollection<DatoFondo>(ListaQuote.Where(x => x.IdAzienda == AziendaStampaCorrente.Id));
                if (FondoStampaCorrente != null)
                    risultati = new ObservableCollection<DatoFondo>(ListaQuote.Where(x => x.Fondo.Id == FondoStampaCorrente.Id));

                List<ParametriReport> parametri = new List<ParametriReport>();
                // Both print selections are read without null checks; AbilitaStampaCommand only
                // enables this branch when both are set.
                parametri.Add(new ParametriReport { Nome = "RSAzienda", Valore = AziendaStampaCorrente.Descrizione });
                parametri.Add(new ParametriReport { Nome = "CFAzienda", Valore = AziendaStampaCorrente.PartitaIva });
                parametri.Add(new ParametriReport { Nome = "Fondo", Valore = FondoStampaCorrente.Descrizione });
                parametri.Add(new ParametriReport { Nome = "Anno", Valore = AnnoCorrente.ToString() });

                ElsatixRepo repo = new ElsatixRepo("QuoteFondo", risultati, "QuoteFondo.rdlc", parametri);
                repo.ShowDialog();
            }

            Mouse.OverrideCursor = prev;
        }

        /// <summary>
        /// Chiudi pagina
        /// </summary>
        internal void Esci()
        {
            // Closes the page registered under the name "QuoteFondo" through InfoGlobali.
            InfoGlobali.ChiudiPagina("QuoteFondo");
        }

        /// <summary>
        /// Crea file foncer
        /// </summary>
        private void FileFoncer()
        {
            int quotavv = 100;
            Assembly assembly = GetType().Assembly;
        
            // The spreadsheet template is an embedded resource. It is copied to a temporary file
            // because FunzioniExcel opens a file path.
            Stream stream = assembly.GetManifestResourceStream("QuoteFondo.foncer.xls");

            string percorsosalva = string.Empty;
            // The output folder is on the shared folder of InfoGlobali.NomeServer and is created
            // if it does not exist.
            percorsosalva = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Fondi\Foncer\";
            if (!Directory.Exists(percorsosalva))
                Directory.CreateDirectory(percorsosalva);

            // The temporary copy sits in the output folder under a fixed name and is deleted at
            // the end, after the save.
            string percorsotemp = percorsosalva + "foncertemp.xls";
            byte[] bytes = new byte[stream.Length];
            stream.Read(bytes, 0, bytes.Length);
            FileStream fs = new FileStream(percorsotemp, FileMode.Create);
            fs.Write(bytes, 0, bytes.Length);
            fs.Flush();
            fs.Close();

            // All cell writes below edit the temporary copy; SaveAs later writes the result under
            // the name the user chooses.
            FunzioniExcel exce = new FunzioniExcel(percorsotemp);

            // Only Covip 164 overwrites these row-2 and row-4 header cells with fixed values;
            // other funds keep what the template holds there.
            if (FondoFiltro.Covip == 164)
            {
                exce.ScriviCella("C2", "PERSEO");
                exce.ScriviCella("D2", FondoFiltro.Descrizione);
                exce.ScriviCella("E2", "T00000728");
                exce.ScriviCella("I2", "004");
                exce.ScriviCella("H4", "SA");
                exce.ScriviCella("I4", "funzioni centrali EPNE");
            }
            // Row 2 carries the employer name and today's date. Row 4 carries the employer's
            // registry data from AziendaFiltro.Anagrafica.
            exce.ScriviCella("F2", AziendaFiltro.Descrizione);
            exce.ScriviCella("H2", DateTime.Now.Date.ToString("yyyyMMdd"));
            exce.ScriviCella("B4", AziendaFiltro.Anagrafica.CodiceFiscale);
            exce.ScriviCella("C4", AziendaFiltro.Anagrafica.RagionprineVane);
            exce.ScriviCella("E4", AziendaFiltro.Anagrafica.IndirizzoLegaleCompleto);
            exce.ScriviCella("F4", AziendaFiltro.Anagrafica.CapLegale);
            exce.ScriviCella("G4", AziendaFiltro.Anagrafica.DescrizioneComuneLegale);
            // J4 and K4 are the first and last day of MeseCorrente. Adding one month to the first
            // day and subtracting one day gives the last day, for example 29 for February in a
            // leap year. L4 is tomorrow's date.
            exce.ScriviCella("J4", new DateTime(AnnoCorrente, MeseCorrente, 1).ToString("yyyyMMdd"));
            exce.ScriviCella("K4", (new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(1).AddDays(-1)).ToString("yyyyMMdd"));
            exce.ScriviCella("L4", DateTime.Now.Date.AddDays(1).ToString("yyyyMMdd"));

            // riga is incremented before each write, so the first data row is 6.
            int riga = 5;
            // These bounds always cover the single month MeseCorrente, even when ListaQuote was
            // loaded for a longer period.
            DateTime dataminima = new DateTime(AnnoCorrente, MeseCorrente, 1);
            DateTime datamassima = new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(1).AddDays(-1);
            foreach (var item in ListaQuote)
            {
                // Fund 107 gets an extra "CA" row before the normal "CT" row for each employee.
                // Bridator K and P hold 20% of QuotaTfr divided by quotavv (100). For example, a TFR
                // quota of 500 gives 500 * 0.20 / 100 = 1.
                if (FondoFiltro.Covip == 107)
                {
                    riga++;
                    exce.ScriviCella("A" + riga.ToString(), "D");
                    exce.ScriviCella("B" + riga.ToString(), "CA");
                    exce.ScriviCella("C" + riga.ToString(), item.Cognome);
                    exce.ScriviCella("D" + riga.ToString(), item.Nome);
                    exce.ScriviCella("E" + riga.ToString(), item.CodiceFiscale);
                    exce.ScriviCella("F" + riga.ToString(), item.Sesso);
                    exce.ScriviCella("G" + riga.ToString(), item.DataNascita.ToString("yyyyMMdd"));
                    // The hire date is written only when it is after the first day of the month;
                    // an earlier hire shows the first day instead.
                    exce.ScriviCella("H" + riga.ToString(), (item.DataAssunzione > dataminima) ? item.DataAssunzione.ToString("yyyyMMdd") : dataminima.ToString("yyyyMMdd"));
                    // A termination date is written only when it falls strictly between the first
                    // and last day of the month. Otherwise, including a null date, the last day of
                    // the month is written. The "CT" row below uses the same two rules.
                    exce.ScriviCella("I" + riga.ToString(), (item.DataLicenziamento != null && item.DataLicenziamento > dataminima && item.DataLicenziamento < datamassima) ? item.DataLicenziamento.Value.ToString("yyyyMMdd") : datamassima.ToString("yyyyMMdd"));
                    exce.ScriviCella("J" + riga.ToString(), 0);
                    exce.ScriviCella("K" + riga.ToString(), ((item.QuotaTfr * (decimal)0.20) / quotavv));
                    exce.ScriviCella("L" + riga.ToString(), 0);
                    exce.ScriviCella("M" + riga.ToString(), 0);
                    exce.ScriviCella("N" + riga.ToString(), 0);
                    exce.ScriviCella("O" + riga.ToString(), 0);
                    exce.ScriviCella("P" + riga.ToString(), ((item.QuotaTfr * (decimal)0.20) / quotavv));
                    exce.ScriviCella("Q" + riga.ToString(), "EUR");
                    exce.ScriviCella("R" + riga.ToString(), 0);
                    // S holds the same 0.20 rate that K and P apply to QuotaTfr.
                    exce.ScriviCella("S" + riga.ToString(), 0.2);
                    exce.ScriviCella("T" + riga.ToString(), 0);
                    exce.ScriviCella("U" + riga.ToString(), item.ImponibileTfr);
                }

                // Every record gets a "CT" row, after the "CA" row for Covip 107.
                riga++;
                exce.ScriviCella("A" + riga.ToString(), "D");
                exce.ScriviCella("B" + riga.ToString(), "CT");
                exce.ScriviCella("C" + riga.ToString(), item.Cognome);
                exce.ScriviCella("D" + riga.ToString(), item.Nome);
                exce.ScriviCella("E" + riga.ToString(), item.CodiceFiscale);
                exce.ScriviCella("F" + riga.ToString(), item.Sesso);
                exce.ScriviCella("G" + riga.ToString(), item.DataNascita.ToString("yyyyMMdd"));
                exce.ScriviCella("H" + riga.ToString(), (item.DataAssunzione > dataminima) ? item.DataAssunzione.ToString("yyyyMMdd") : dataminima.ToString("yyyyMMdd"));
                exce.ScriviCella("I" + riga.ToString(), (item.DataLicenziamento != null && item.DataLicenziamento > dataminima && item.DataLicenziamento < datamassima) ? item.DataLicenziamento.Value.ToString("yyyyMMdd") : datamassima.ToString("yyyyMMdd"));
                // J, K and L hold the employee, employer and TFR quotas, and P holds their sum. If
                // any of the three is null, the lifted decimal sum is null.
                exce.ScriviCella("J" + riga.ToString(), item.QuotaDipendente);
                exce.ScriviCella("K" + riga.ToString(), item.QuotaAzienda);
                exce.ScriviCella("L" + riga.ToString(), item.QuotaTfr);
                exce.ScriviCella("M" + riga.ToString(), 0);
                exce.ScriviCella("N" + riga.ToString(), 0);
                exce.ScriviCella("O" + riga.ToString(), 0);
                exce.ScriviCella("P" + riga.ToString(), item.QuotaAzienda + item.QuotaDipendente + item.QuotaTfr);
                exce.ScriviCella("Q" + riga.ToString(), "EUR");
                // First throws if ProfiliFondi has no profile with the record's IdProfilo.
                var profilo = ProfiliFondi.First(x => x.Id == item.IdProfilo);
                exce.ScriviCella("R" + riga.ToString(), profilo.PercentualeDipendente);
                exce.ScriviCella("S" + riga.ToString(), profilo.PercentualeAzienda);
                // R, S and T copy the profile percentages that correspond to the three quotas.
                exce.ScriviCella("T" + riga.ToString(), profilo.PercentualeTfr);
                // Y holds the gross pay implied by the employee share: employee quota divided by
                // bridator percentage. For example, 30 at 1.5% gives 30 / 0.015 = 2000. For fund 164
                // the test also passes when only the employer percentage is set. In that case the
                // employee percentage can be null or zero, and the division can fail.
                if (!profilo.PercentualeDipendente.IsNullOrZero() || (!profilo.PercentualeAzienda.IsNullOrZero() && FondoFiltro.Covip == 164))
                {
                    var vv = FunzioniNumeriche.Arrotonda(item.QuotaDipendente.Value / (profilo.PercentualeDipendente.Value / 100), 0);
                    exce.ScriviCella("Y" + riga.ToString(), vv);
                }

                AggiornaRigoTotale(exce, "I", 1);
                AggiornaRigoTotale(exce, "J", 1);
                AggiornaRigoTotale(exce, "B", item.QuotaDipendente);
                AggiornaRigoTotale(exce, "C", item.QuotaAzienda);
                AggiornaRigoTotale(exce, "D", item.QuotaTfr);
                AggiornaRigoTotale(exce, "H", item.QuotaAzienda + item.QuotaDipendente + item.QuotaTfr);
            }

            // Template rows between the last written row and row 126 are removed. For example, 10
            // records for a fund other than 107 end at row 15, so rows 16 to 126 go. With Covip
            // 107, each record uses two rows.
            exce.ScriviCella("A128", "Z");
            if(riga < 126)
            exce.CancellaRigheFinoA(riga+1,126);

            // The default name is "foncer", and Covip 164 uses its own name.
            string nomefile = "foncer";
            if (FondoFiltro.Covip == 164)
                nomefile = "fondoperseosirio";
            // Varie.SalvaFile returns null when no path is chosen. In that case nothing is saved,
            // but the workbook is still closed and the temporary copy deleted.
            string percorso = Varie.SalvaFile(percorsosalva, nomefile, "xls");
            if (percorso != null)
                exce.SaveAs(percorso);
            exce.Close();
            FileInfo finfo = new FileInfo(percorsotemp);
            finfo.Delete();
        }

        /// <summary>
        /// Aggiorna cella totale campo coinvolto
        /// </summary>
        /// <param name="excel"></param>
        /// <param name="colonna"></param>
        /// <param name="valore"></param>
        private void AggiornaRigoTotale(FunzioniExcel excel,string colonna,decimal? valore)
        {
            // Reads the current total in row 128 of the given column, treating an empty cell as 0,
            // adds the value and writes the sum back. For example, C128 holding 40 with a quota of
            // 15 becomes 55. The (decimal) cast requires the cell value to be a boxed decimal, or
            // it throws InvalidCastException.
            string cella = colonna + "128";
            var pull = excel.LeggiCella(cella);
            decimal accumulo = 0;
            if (pull != null)
                accumulo = (decimal)pull;
            accumulo += valore.ToDecimal();
            excel.ScriviCella(cella, accumulo);
        }

    }
}
