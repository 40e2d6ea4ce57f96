/*
 * Drives a cost-summary screen for one company. Building the view model picks the current company,
 * opening a search dialog when none is set, and fills the print-order and print-type choices with
 * their defaults. Stampa reads the chosen print-type code and hands off to one of several
 * routines. Each routine starts its own STA thread, disables the button, loads rows through the
 * provider, sometimes merges them per employee, adds header parameters and shows the report
 * modally before re-enabling the button. RiepilogoCostiCorrente is the shared selection that these
 * routines read and overwrite (months, year, flags), so a later print sees what an earlier one
 * set. EsportaCIPA runs the same cost load on the calling thread and writes the rows to a file the
 * user picks.
 */
using System;
using System.Linq;
using System.Windows;
using System.Threading;
using System.Collections.Generic;
using System.Collections.ObjectModel;

using Controlli.Command;
using RiepilogoCosti.Model;
using RiepilogoCosti.View;
using Libreria;
using Libreria.GestioneClassificazioniPerClienti;
using GestioneAnagrafica;
using RiepilogoCosti.DataAccess;
using Main;
using RiepilogoTFR.DataAccess;
using RiepilogoTFR.VVModel;
using RiepilogoTFR.Model;

namespace RiepilogoCosti.VVModel
{
    public class RiepilogoCostiVVM : ZENRELORModel
    {
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand IncentiviCommand { get; private set; }
        public DelegateCommand AnnualeCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende { get { return listaaziende; } set { listaaziende = value; OnPropertyChanged("ListaAziende"); } }
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita { get { return listaattivita; } set { listaattivita = value; OnPropertyChanged("ListaAttivita"); } }
        private ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti { get { return listadipendenti; } set { listadipendenti = value; OnPropertyChanged("ListaDipendenti"); } }
        private RiepilogoCosti.Model.RiepilogoCosti riepilogocosticorrente;
        public RiepilogoCosti.Model.RiepilogoCosti RiepilogoCostiCorrente { get { return riepilogocosticorrente; } set { riepilogocosticorrente = value; OnPropertyChanged("RiepilogoCostiCorrente"); } }
        /// <summary>
        /// Month and year come from InfoGlobali at construction. Each print copies AnnoCorrente
        /// onto the selection, and MeseCorrente feeds the report headings and the employee
        /// reference date.
        /// </summary>
        private int mesecorrente;
        public int MeseCorrente { get { return mesecorrente; } set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); } }
        private int annocorrente;
        public int AnnoCorrente { get { return annocorrente; } set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); } }
        /// <summary>
        /// Progress text: each print sets it to a start message before the provider call and
        /// empties it once the rows are back.
        /// </summary>
        private string riga;
        public string Riga { get { return riga; } set { riga = value; OnPropertyChanged("Riga"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaordinestampa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdineStampa { get { return listaordinestampa; } set { listaordinestampa = value; OnPropertyChanged("ListaOrdineStampa"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa { get { return listatipistampa; } set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); } }
        /// <summary>
        /// Bound enable state for the print button. Every print routine sets it false before
        /// loading and true after the report window closes, and EsportaCIPA re-enables it before
        /// the save dialog.
        /// </summary>
        private Boolean btnisenabled;
        public Boolean btnIsEnabled { get { return btnisenabled; } set { btnisenabled = value; OnPropertyChanged("btnIsEnabled"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacentricosti;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCentriCosto { get { return listacentricosti; } set { listacentricosti = value; OnPropertyChanged("ListaCentriCosto"); } }

        /// <summary>
        /// Data source for companies, cost centres, activities, employees and every report row set.
        /// It is supplied by the caller and kept for the life of the view model.
        /// </summary>
        RiepilogoCostiProvider provider;
        private ObservableCollection<TemporaryFramework> listaaiuti;
        public ObservableCollection<TemporaryFramework> ListaAiuti { get { return listaaiuti; } set { listaaiuti = value; OnPropertyChanged("ListaAiuti"); } }

        public RiepilogoCostiVVM(RiepilogoCostiProvider provider) 
        {
            this.provider = provider;

            Int32 mese, anno;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);

            MeseCorrente = mese;
            AnnoCorrente = anno;

            // When InfoGlobali has no current company (null or 0), the search dialog runs first
            // and may store one there before the lookup below.
            if(InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                RicercaAziende();

            ListaAziende = this.provider.CaricaAziende();

            RiepilogoCostiCorrente = new Model.RiepilogoCosti();
            RiepilogoCostiCorrente.Azienda = new Aziende();

            // Matches against the freshly loaded list by id, so a company id that is not in that
            // list yields null.
            RiepilogoCostiCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente);

            // When no company is found, for example after a cancelled search, the page is closed
            // and none of the commands, lists or defaults below are set.
            if (RiepilogoCostiCorrente.Azienda == null)
                ChiudiPage();
            else
            {
                // Defaults to the full year, month 1 to month 12. Several print routines also fall
                // back to 1 and 12 when either month is null or zero.
                RiepilogoCostiCorrente.DalMese = 1;
                RiepilogoCostiCorrente.AlMese = 12;

                // Both commands can always execute; the button is disabled through btnIsEnabled
                // instead of CanExecute.
                StampaCommand = new DelegateCommand(o => Stampa(), o => true);
                ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);

                ListaOrdineStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                ListaOrdineStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Alfabetica" });
                ListaOrdineStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Progressivo assunzione" });
                // Alphabetical order (A) is the initial choice.
                RiepilogoCostiCorrente.OrdineStampa = ListaOrdineStampa.First();

                // Every code added here has a matching case in Stampa, and Normale (S) becomes the
                // initial selection.
                ListaTipiStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Normale" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "Stampa ore/giorni" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Annuale" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "K", Descrizione = "Annuale con rivalutazione TFR" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Mensile con attività" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "Mensile con attività, ore e giorni" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Periodo con reparto ed ore" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "I", Descrizione = "Incentivi" });
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Temporary Framework" });
                RiepilogoCostiCorrente.TipoStampa = ListaTipiStampa.First();

                btnIsEnabled = true;
                ListaCentriCosto = this.provider.CaricaCentriCosto();

                // For years from 2021 onward the incentive-scale flag starts on; for earlier years
                // it keeps the model's default.
                if(AnnoCorrente >= 2021)
                    RiepilogoCostiCorrente.swScalaIncentivi = true;
            }
        }

        /// <summary>
        /// Shows the company search modally. On a selection it stores the company's id and name as
        /// the current company in InfoGlobali; on cancel it changes nothing.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda FinestraRicerca = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende az = FinestraRicerca.ShowDialog();
            if (az == null)
                return;
            else
            {
                // The id is narrowed to Int16, so only ids within that type's range carry over
                // unchanged.
                InfoGlobali.IdAziendaCorrente = (Int16)az.Id;
                InfoGlobali.AziendaCorrente = az.RagionprineVane;
                return;
            }
        }

        /// <summary>
        /// Asks InfoGlobali to close the page registered under this key.
        /// </summary>
        public void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("RiepilogoCosti");
        }

        /// <summary>
        /// Loads the activities of the selected company and preselects the first one. A null or
        /// empty result leaves the current Attivita as it was. A selected company is required,
        /// since its Id is read directly.
        /// </summary>
        public void CaricaAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(RiepilogoCostiCorrente.Azienda.Id);
            if (ListaAttivita != null && ListaAttivita.Count > 0)
                RiepilogoCostiCorrente.Attivita = ListaAttivita.First();
        }

        /// <summary>
        /// Loads the employees of the selected activity as of day 1 of MeseCorrente in
        /// AnnoCorrente; for example, MeseCorrente 3 gives day 1 of month 3. Without an activity,
        /// nothing is loaded.
        /// </summary>
        public void CaricaDipendenti()
        {
            if (RiepilogoCostiCorrente.Attivita == null)
                return;

            // DateTime throws if MeseCorrente is outside 1 to 12.
            DateTime dt = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaDipendenti = provider.CaricaDipendenti(RiepilogoCostiCorrente.Attivita.Id, dt);
        }

        /// <summary>
        /// Dispatches on the selected print-type code, and every code in ListaTipiStampa has a
        /// case. Each path ends in a routine that works on a separate thread, so this method
        /// returns at once.
        /// </summary>
        private void Stampa()
        {
            switch (RiepilogoCostiCorrente.TipoStampa.Codice)
            {
                // S and M both print without days and hours, and differ only in the report file
                // later chosen from the code; O and G likewise both set the days/hours flag.
                case "S":
                    RiepilogoCostiCorrente.swStampaGGOre = false;
                    StampaRiepilogoCosti();
                    break;

                case "O":
                    RiepilogoCostiCorrente.swStampaGGOre = true;
                    StampaRiepilogoCosti();
                    break;

                // A and K share one routine, which itself checks for K to add the severance
                // revaluation.
                case "A":
                case "K":
                    StampaRiepilogoCostiAnnuale();
                    break;

                case "M":
                    RiepilogoCostiCorrente.swStampaGGOre = false;
                    StampaRiepilogoCosti();
                    break;

                case "G":
                    RiepilogoCostiCorrente.swStampaGGOre = true;
                    StampaRiepilogoCosti();
                    break;

                case "P":
                    StampaRiepilogoCostiPeriodo();
                    break;

                case "I":
                    StampaIncentivi();
                    break;

                case "T":
                    StampaTemporaryFramework();
                    break;
            }
        }

        /// <summary>
        /// Under one licence value, the user is first asked on this thread whether travel costs are
        /// excluded. The answer, defaulting to Yes, is stored on the selection for the provider to
        /// read. Other licences leave the flag as it was.
        /// </summary>
        private void StampaRiepilogoCosti()
        {
            if (InfoGlobali.LicenzaUso == "1021")
            {
                if (MessageBox.Show("Vuoi l'esclusione delle trasferte?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    RiepilogoCostiCorrente.swEsclusioneTrasferte = true;
                }
                else
                {
                    RiepilogoCostiCorrente.swEsclusioneTrasferte = false;
                }
            }


            // Each print runs on bridator own STA thread so the window stays responsive during the
            // calculation, while the report window, which is WPF, still gets the single-threaded
            // apartment it needs.
            Thread loadThread = new Thread(new ThreadStart(() =>
            {
                CaricaStampaRiepilogoCosti();
            }));
            loadThread.SetApartmentState(ApartmentState.STA);
            loadThread.Start();
        }
        /// <summary>
        /// Runs on the print thread: it fills in missing months, loads rows through the provider
        /// and picks the report layout from the flag and code.
        /// </summary>
        private void CaricaStampaRiepilogoCosti()
        {
            btnIsEnabled = false;
            // A null or zero month falls back to the ends of the year, so DalMese 0 becomes 1 and
            // AlMese null becomes 12; a set value such as 5 is kept.
            if (RiepilogoCostiCorrente.DalMese.IsNullOrZero())
                RiepilogoCostiCorrente.DalMese = 1;

            if (RiepilogoCostiCorrente.AlMese.IsNullOrZero())
                RiepilogoCostiCorrente.AlMese = 12;

            RiepilogoCostiCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            // The provider receives both the selection and this view model; because the call runs
            // on the print thread, the screen stays free while rows are computed.
            ObservableCollection<RiepilogoCostiStampa> ListaStampa = provider.CaricaRiepilogoCosti(RiepilogoCostiCorrente, this);

            Riga = string.Empty;

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione";
            // The heading shows MeseCorrente and AnnoCorrente, independent of the DalMese to
            // AlMese range that was loaded.
            ReportParametro.Valore = "Riepilogo costi " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            ListaParametri.Add(ReportParametro);

            ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione1";
            ReportParametro.Valore = "Azienda " + RiepilogoCostiCorrente.Azienda.RagionprineVane;
            if (RiepilogoCostiCorrente.Attivita != null)
                ReportParametro.Valore += "  Attivita " + RiepilogoCostiCorrente.Attivita.Descrizione;

            ListaParametri.Add(ReportParametro);

            string report = "RiepilogoCostiStampa.rdlc";
            if (RiepilogoCostiCorrente.swStampaGGOre)
            {
                if (RiepilogoCostiCorrente.TipoStampa.Codice == "G")
                    report = "RiepilogoCostiAttivitaStampaGGOre.rdlc";
                else
                    report = "RiepilogoCostiStampaGGOre.rdlc";
            }
            else
            {
                if (RiepilogoCostiCorrente.TipoStampa.Codice == "M")
                    report = "RiepilogoCostiStampaAttivita.rdlc";
            }
            ElsatixRepo report1 = new ElsatixRepo("RiepilogoCosti", ListaStampa, report, ListaParametri);
            // ShowDialog blocks this worker thread until the report window closes, which is why
            // the button is only re-enabled afterwards.
            report1.ShowDialog();

            btnIsEnabled = true;
        }
        /// <summary>
        /// Starts the incentive print on its own STA thread, in the same way as the other print
        /// routines.
        /// </summary>
        private void StampaIncentivi()
        {
            Thread loadThread = new Thread(new ThreadStart(() =>
            {
                CaricaStampaIncentivi();
            }));
            loadThread.SetApartmentState(ApartmentState.STA);
            loadThread.Start();
        }
        /// <summary>
        /// Uses the same month defaults as the cost print. The heading shows only the year and the
        /// company, and the layout is always the incentives report.
        /// </summary>
        private void CaricaStampaIncentivi()
        {
            btnIsEnabled = false;
            if (RiepilogoCostiCorrente.DalMese.IsNullOrZero())
                RiepilogoCostiCorrente.DalMese = 1;

            if (RiepilogoCostiCorrente.AlMese.IsNullOrZero())
                RiepilogoCostiCorrente.AlMese = 12;

            RiepilogoCostiCorrente.AnnoCorrente = AnnoCorrente;

            Riga = "Inizio calcolo";
            ObservableCollection<IncentiviStampa> ListaStampa = provider.CaricaIncentivi(RiepilogoCostiCorrente, this);
            Riga = string.Empty;
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione";
            ReportParametro.Valore = "Riepilogo incentivi anno " + AnnoCorrente.ToString();
            ListaParametri.Add(ReportParametro);

            ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione1";
            ReportParametro.Valore = "Azienda " + RiepilogoCostiCorrente.Azienda.RagionprineVane;
            ListaParametri.Add(ReportParametro);

            ElsatixRepo report1 = new ElsatixRepo("RiepilogoCosti", ListaStampa, "RiepilogoIncentivi.rdlc", ListaParametri);
            report1.ShowDialog();

            btnIsEnabled = true;
        }
        /// <summary>
        /// Starts the annual print, used for codes A and K, on its own STA thread.
        /// </summary>
        private void StampaRiepilogoCostiAnnuale()
        {
            Thread loadThread = new Thread(new ThreadStart(() =>
            {
                CaricaStampaRiepilogoCostiAnnuale();
            }));
            loadThread.SetApartmentState(ApartmentState.STA);
            loadThread.Start();
        }
        /// <summary>
        /// Always covers the whole year, overwriting any months set on the selection. Rows from the
        /// provider are merged into one row per employee, keyed by tax code when
        /// swRaggruppaCodiceFiscale is set and by Matricola otherwise, with every amount summed.
        /// </summary>
        private void CaricaStampaRiepilogoCostiAnnuale()
        {
            // Read up front with codes ordered; its entries are matched against each row's
            // TitoloStudio code while grouping.
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatab = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(37, Libreria.GestioneTabelle.OrdineTabelle.Codice);

            btnIsEnabled = false;
            // These writes stay on the shared selection, so a later normal print also sees months
            // 1 to 12.
            RiepilogoCostiCorrente.DalMese = 1;
            RiepilogoCostiCorrente.AlMese = 12;
            RiepilogoCostiCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            // Same provider load as the normal print, with the months forced above.
            ObservableCollection<RiepilogoCostiStampa> ListaStampa = provider.CaricaRiepilogoCosti(RiepilogoCostiCorrente, this);
            ObservableCollection<RiepilogoTFR.Model.RiepilogoTFR> ListaTFR = new ObservableCollection<RiepilogoTFR.Model.RiepilogoTFR>();
            // Only code K computes severance-pay revaluation, as of 31 December of the chosen
            // year, by driving the severance summary view model with bridator T print type and
            // hiring-order sorting.
            if(RiepilogoCostiCorrente.TipoStampa.Codice == "K")
            {
                // The severance view model is built only to supply its print-type and order lists
                // and to carry the parameters. The provider call then fills ListaTFR, which stays
                // empty for code A.
                RiepilogoTFRProvider pro = new RiepilogoTFRProvider();
                RiepilogoTFRVVM vm = new RiepilogoTFRVVM(pro);
                vm.GestioneRiepilogoTFR = new GestioneRiepilogoTFR();
                vm.GestioneRiepilogoTFR.MeseCorrente = 12;
                vm.GestioneRiepilogoTFR.AnnoCorrente = AnnoCorrente;
                vm.GestioneRiepilogoTFR.TipoStampa = vm.ListaTipiStampa.First(x => x.Codice == "T");
                vm.GestioneRiepilogoTFR.OrdineStampa = vm.ListaOrdineStampa.First(x => x.Codice == "P");
                vm.GestioneRiepilogoTFR.Azienda = (GestioneAnagrafica.Model.Aziende)RiepilogoCostiCorrente.Azienda;
                ListaTFR = pro.GetRiepilogoTFR(vm.GestioneRiepilogoTFR, vm);
            }

            // Grouped output. For example, two source rows with the same Matricola and
            // Retribuzione 1000 and 200 end up as one row with 1200.
            ObservableCollection<RiepilogoCostiStampa> ListaStampa1 = new ObservableCollection<RiepilogoCostiStampa>();
            foreach (RiepilogoCostiStampa item in ListaStampa)
            {
                RiepilogoCostiStampa elemento = null;
                // With tax-code grouping, one person hired under several Matricola values is
                // merged into a single row. The first source row seen supplies the descriptive
                // fields.
                if (RiepilogoCostiCorrente.swRaggruppaCodiceFiscale == true)
                    elemento = ListaStampa1.FirstOrDefault(x => x.CodiceFiscale == item.CodiceFiscale);
                else
                    elemento = ListaStampa1.FirstOrDefault(x => x.Matricola == item.Matricola);
                if (elemento == null)
                {
                    elemento = new RiepilogoCostiStampa();
                    elemento.Matricola = item.Matricola;
                    elemento.CodiceFiscale = item.CodiceFiscale;
                    elemento.RagionprineVane = item.RagionprineVane;
                    elemento.TipoAssunzione = item.TipoAssunzione;
                    elemento.Qualifica = item.Qualifica;
                    // The coded study title is swapped for bridator description from table 37; First
                    // throws if the code is missing from that table, which stops the whole annual
                    // print.
                    elemento.TitoloStudio = item.TitoloStudio;

                    // Long descriptions are reduced to DIPLOMA, LAUREA or SECONDARIA so the annual
                    // report groups them; anything else keeps bridator full description.
                    if (string.IsNullOrEmpty(item.TitoloStudio) == false)
                    {
                        elemento.TitoloStudio = listatab.First(x => x.Codice == item.TitoloStudio).Descrizione;
                        if (elemento.TitoloStudio.StartsWith("DIPLOMA"))
                            elemento.TitoloStudio = "DIPLOMA";
                        else
                        {
                            if (elemento.TitoloStudio.StartsWith("LAUREA"))
                                elemento.TitoloStudio = "LAUREA";
                            else
                            {
                                if (elemento.TitoloStudio.Contains("SECONDARIA"))
                                    elemento.TitoloStudio = "SECONDARIA";
                            }
                        }
                    }

                    ListaStampa1.Add(elemento);

                    // The revaluation is added once per grouped row, when that row is created,
                    // using the IdRapportoLavoro of the first source row in the group. Later rows
                    // of the same group add none.
                    if (RiepilogoCostiCorrente.TipoStampa.Codice == "K")
                    {
                        RiepilogoTFR.Model.RiepilogoTFR tfr = ListaTFR.FirstOrDefault(x => x.IdRapportoLavoro == item.IdRapportoLavoro);
                        if (tfr != null)
                        {
                            elemento.CtrTFR = elemento.CtrTFR.AggiungiValore(tfr.Rivalutazione3112);
                            elemento.Totali = elemento.Totali.AggiungiValore(tfr.Rivalutazione3112);
                        }
                    }
                }
                // From here every source row adds bridator amounts into the grouped row, including the
                // first one that created it.
                elemento.Retribuzione = elemento.Retribuzione.AggiungiValore(item.Retribuzione);
                elemento.GiorniLavorati = elemento.GiorniLavorati.AggiungiValore(item.GiorniLavorati);
                elemento.Rimborsi = elemento.Rimborsi.AggiungiValore(item.Rimborsi);
                elemento.CtrInps = elemento.CtrInps.AggiungiValore(item.CtrInps);
                elemento.CtrEdili = elemento.CtrEdili.AggiungiValore(item.CtrEdili);
                elemento.CtrAltri = elemento.CtrAltri.AggiungiValore(item.CtrAltri);
                elemento.CtrEntiBilaterali = elemento.CtrEntiBilaterali.AggiungiValore(item.CtrEntiBilaterali);
                elemento.CtrFondi = elemento.CtrFondi.AggiungiValore(item.CtrFondi);
                elemento.CtrInail = elemento.CtrInail.AggiungiValore(item.CtrInail);
                elemento.CtrIrap = elemento.CtrIrap.AggiungiValore(item.CtrIrap);
                elemento.CtrTFR = elemento.CtrTFR.AggiungiValore(item.CtrTFR);
                elemento.Totali = elemento.Totali.AggiungiValore(item.Totali);

            }


            Riga = string.Empty;

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione";
            // The heading again names MeseCorrente, while the data always spans months 1 to 12.
            ReportParametro.Valore = "Riepilogo costi annuale " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();

            ListaParametri.Add(ReportParametro);

            ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione1";
            ReportParametro.Valore = "Azienda " + RiepilogoCostiCorrente.Azienda.RagionprineVane;
            if (RiepilogoCostiCorrente.Attivita != null)
                ReportParametro.Valore += "  Attivita " + RiepilogoCostiCorrente.Attivita.Descrizione;

            ListaParametri.Add(ReportParametro);
            ElsatixRepo report1 = new ElsatixRepo("RiepilogoCosti", ListaStampa1, "RiepilogoCostiAnnuale.rdlc", ListaParametri);
            report1.ShowDialog();

            btnIsEnabled = true;
        }
        /// <summary>
        /// Starts the period-by-department print on its own STA thread.
        /// </summary>
        private void StampaRiepilogoCostiPeriodo()
        {
            Thread loadThread = new Thread(new ThreadStart(() =>
            {
                CaricaStampaRiepilogoCostiPeriodo();
            }));
            loadThread.SetApartmentState(ApartmentState.STA);
            loadThread.Start();
        }
        /// <summary>
        /// Takes DalMese and AlMese from the selection as they are, with no fallback to 1 and 12.
        /// Rows are merged by Matricola, hiring type and department together, and the hours-based
        /// average is added.
        /// </summary>
        private void CaricaStampaRiepilogoCostiPeriodo()
        {
            btnIsEnabled = false;
            RiepilogoCostiCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            ObservableCollection<RiepilogoCostiStampa> ListaStampa = provider.CaricaRiepilogoCosti(RiepilogoCostiCorrente, this);

            ObservableCollection<RiepilogoCostiStampa> ListaStampa1 = new ObservableCollection<RiepilogoCostiStampa>();
            foreach (RiepilogoCostiStampa item in ListaStampa)
            {
                // Because the key is Matricola, TipoAssunzione and CodiceReparto, one employee who
                // worked in two departments yields two rows.
                RiepilogoCostiStampa elemento = ListaStampa1.FirstOrDefault(x => x.Matricola == item.Matricola && x.TipoAssunzione == item.TipoAssunzione && x.CodiceReparto == item.CodiceReparto);
                if (elemento == null)
                {
                    elemento = new RiepilogoCostiStampa();
                    elemento.Matricola = item.Matricola;
                    elemento.RagionprineVane = item.RagionprineVane;
                    elemento.TipoAssunzione = item.TipoAssunzione;
                    elemento.CodiceReparto = item.CodiceReparto;
                    elemento.DescrizioneReparto = item.DescrizioneReparto;
                    elemento.Qualifica = item.Qualifica;
                    ListaStampa1.Add(elemento);
                }
                elemento.Retribuzione = elemento.Retribuzione.AggiungiValore(item.Retribuzione);
                elemento.Rimborsi = elemento.Rimborsi.AggiungiValore(item.Rimborsi);
                elemento.CtrInps = elemento.CtrInps.AggiungiValore(item.CtrInps);
                elemento.CtrEdili = elemento.CtrEdili.AggiungiValore(item.CtrEdili);
                elemento.CtrAltri = elemento.CtrAltri.AggiungiValore(item.CtrAltri);
                elemento.CtrEntiBilaterali = elemento.CtrEntiBilaterali.AggiungiValore(item.CtrEntiBilaterali);
                elemento.CtrFondi = elemento.CtrFondi.AggiungiValore(item.CtrFondi);
                elemento.CtrInail = elemento.CtrInail.AggiungiValore(item.CtrInail);
                elemento.CtrIrap = elemento.CtrIrap.AggiungiValore(item.CtrIrap);
                elemento.CtrTFR = elemento.CtrTFR.AggiungiValore(item.CtrTFR);
                elemento.Totali = elemento.Totali.AggiungiValore(item.Totali);
                elemento.OreLavorate = elemento.OreLavorate.AggiungiValore(item.OreLavorate);
                // The average is recomputed after every merged row, so its final value is the
                // group's total divided by its total hours, rounded to two places. For example,
                // Totali 1500 over OreLavorate 120 gives 12.5. While either value is null or zero,
                // the average is left unchanged.
                if (elemento.Totali.IsNullOrZero() == false && elemento.OreLavorate.IsNullOrZero() == false)
                    elemento.MediaOreLavorate = Math.Round(elemento.Totali.Value / elemento.OreLavorate.Value, 2);
            }


            Riga = string.Empty;

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione";
            // Months are printed with two digits, so DalMese 3 and AlMese 6 give 03-06.
            ReportParametro.Valore = "Riepilogo costi periodo " + RiepilogoCostiCorrente.DalMese.ToString("00") + "-" + RiepilogoCostiCorrente.AlMese.ToString("00") + " " + AnnoCorrente.ToString() + "per reparto";

            ListaParametri.Add(ReportParametro);

            ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione1";
            ReportParametro.Valore = "Azienda " + RiepilogoCostiCorrente.Azienda.RagionprineVane;
            if (RiepilogoCostiCorrente.Attivita != null)
                ReportParametro.Valore += "  Attivita " + RiepilogoCostiCorrente.Attivita.Descrizione;

            ListaParametri.Add(ReportParametro);
            ElsatixRepo report1 = new ElsatixRepo("RiepilogoCosti", ListaStampa1, "RiepilogoCostiRepartoOre.rdlc", ListaParametri);
            report1.ShowDialog();

            btnIsEnabled = true;
        }
        /// <summary>
        /// Starts the Temporary Framework print on its own STA thread.
        /// </summary>
        private void StampaTemporaryFramework()
        {
            Thread loadThread = new Thread(new ThreadStart(() =>
            {
                CaricaStampaTemporaryFramework();
            }));
            loadThread.SetApartmentState(ApartmentState.STA);
            loadThread.Start();
        }
        /// <summary>
        /// Rows come from CaricaAiuti by company id alone, so the months, activity and other
        /// selection fields play no part in them. The only heading is the company name.
        /// </summary>
        private void CaricaStampaTemporaryFramework()
        {
            btnIsEnabled = false;
            Riga = "Inizio calcolo";
            ObservableCollection<TemporaryFramework> ListaStampa = provider.CaricaAiuti(RiepilogoCostiCorrente.Azienda.Id);
            // The incentive load is run here but bridator result is not used for this report.
            provider.CaricaIncentivi(RiepilogoCostiCorrente, this);
            Riga = string.Empty;
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport ReportParametro = new ParametriReport();
            ReportParametro.Nome = "Intestazione";
            ReportParametro.Valore = RiepilogoCostiCorrente.Azienda.RagionprineVane;
            ListaParametri.Add(ReportParametro);
            ElsatixRepo report1 = new ElsatixRepo("RiepilogoCosti", ListaStampa, "RiepilogoAiuti.rdlc", ListaParametri);
            report1.ShowDialog();

            btnIsEnabled = true;
        }
        /// <summary>
        /// Runs on the calling thread rather than a new one, so the screen waits for the load. The
        /// months get the usual fallback, then each row's Retribuzione is reduced by its Trasferte
        /// before the user picks the output file.
        /// </summary>
        internal void EsportaCIPA()
        {
            btnIsEnabled = false;
            if (RiepilogoCostiCorrente.DalMese.IsNullOrZero())
                RiepilogoCostiCorrente.DalMese = 1;

            if (RiepilogoCostiCorrente.AlMese.IsNullOrZero())
                RiepilogoCostiCorrente.AlMese = 12;

            RiepilogoCostiCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            ObservableCollection<RiepilogoCostiStampa> ListaStampa = provider.CaricaRiepilogoCosti(RiepilogoCostiCorrente, this);
            // Travel amounts are taken out of pay only in this freshly loaded list, which no print
            // shares.
            foreach (var item in ListaStampa)
                item.Retribuzione = item.Retribuzione.SottraiValore(item.Trasferte);

            Riga = string.Empty;
            // The button is re-enabled before the save dialog, so a cancelled dialog needs no
            // extra cleanup.
            btnIsEnabled = true;

            // Proposes the StampeExport folder on the configured server share, with a default name
            // and the xlsx extension. A null result means the dialog was cancelled and nothing is
            // written.
            string nomefile = Varie.SalvaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "Riepilogo costi", "xlsx");
            if (nomefile == null)
                return;

            // Writes the adjusted rows to the chosen file through FunzioniExcel's CsvSerializer.
            FunzioniExcel.CsvSerializer.Serialize(nomefile, ListaStampa);
        }
    }
}
