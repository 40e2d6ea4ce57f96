/*
 * Runs a combined print of up to eight reports for one company, or for every company in a saved
 * registry selection of the professional's companies. The reports are TFR summary, IRAP, INAIL
 * communications, sector studies, accounting statements, payment forms, net pay list and the IRAP
 * maxi-deduction. The constructor resolves the professional and the current company, and the view
 * then loads companies and selections. The Stampa command hands CaricaStampa to a separate STA
 * thread, which drives each report's own view model company by company, copies each company's PDF
 * into a per-report folder on the shared server and, for five of the reports, merges those files.
 * In selection mode a fixed-width checkpoint string is saved under the STAMPACUMU key after every
 * company, and CaricaRipristino parses it to resume an interrupted run at the same report and
 * company.
 */
using Controlli.Command;
using StampaCumulativa.DataAccess;
using StampaCumulativa.Model;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using System.Windows;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using Irap.VVModel;
using Irap.DataAccess;
using static Libreria.Varie;
using ProspettiContabili.VVModel;
using ProspettiContabili.DataAccess;
using Libreria.GestioneTabelle;
using System;
using System.IO;
using RiepilogoTFR.VVModel;
using RiepilogoTFR.DataAccess;
using AutoliquidazioneInail.VVModel;
using AutoliquidazioneInail.DataAccess;
using Deleghe.VVModel;
using Deleghe.DataAccess;
using ListaNetti.VVModel;
using ListaNetti.DataAccess;
using StudiSettore.VVModel;
using StudiSettore.DataAccess;
using LibreriaPDF;
using System.Text;

namespace StampaCumulativa.VVModel
{
    /// <summary>
    /// StampaCumulativaCorrente is the state shared by the UI and the print thread: the eight
    /// report flags, the target company or selection, the progress text Testo and the resume fields
    /// CodiceRipristino, IndiceRipristino and IdTabella. CaricaStampa writes to it from the print
    /// thread.
    /// </summary>
    public class StampaCumulativaVVM : ZENRELORModel
    {
        /// <summary>
        /// Navigation stack of user controls whose top item is the control currently shown inside a
        /// Grid. It is never filled here, so the caller must push the hosting control before the
        /// selection command runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public DelegateCommand SelezioniAnagraficheCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        private int mesecorrente;

        /// <summary>
        /// Month of the processing period. It is seeded from InfoGlobali, replaced on resume by
        /// characters 18–19 of the checkpoint, passed to the TFR, accounting, payment-form and
        /// net-pay steps, and written into every checkpoint.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
        }

        private int annocorrente;

        /// <summary>
        /// Year of the processing period. CaricaStampa also reads the backing field annocorrente
        /// directly when building folder paths; it always holds the same value, because this setter
        /// only stores the value and notifies.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        /// <summary>
        /// Data source passed in by the caller. It supplies the professionals, the current company,
        /// the companies of a professional, the saved selections and the check for missing
        /// accounting statements.
        /// </summary>
        private StampaCumulativaProvider provider;
        private BitmapImage iconaseleziona;

        public BitmapImage IconaSeleziona
        {
            get { return iconaseleziona; }
            set { iconaseleziona = value; OnPropertyChanged("IconaSeleziona"); }
        }

        private StampaCumulativa.Model.StampaCumulativa stampacumulativacorrente;

        /// <summary>
        /// Bound to the screen's checkboxes and pickers. CaricaRipristino overwrites its flags and
        /// resume fields, and CaricaStampa clears the resume fields once a run ends normally.
        /// </summary>
        public StampaCumulativa.Model.StampaCumulativa StampaCumulativaCorrente
        {
            get { return stampacumulativacorrente; }
            set { stampacumulativacorrente = value; OnPropertyChanged("StampaCumulativaCorrente"); }
        }

        private ObservableCollection<Studio> listastudi;

        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set { listastudi = value; OnPropertyChanged("ListaStudi"); }
        }

        private ObservableCollection<Aziende> listaaziende;

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;

        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get { return listaselezionianagrafiche; }
            set { listaselezionianagrafiche = value; OnPropertyChanged("ListaSelezioniAnagrafiche"); }
        }

        private bool btnisenabled;

        /// <summary>
        /// Kept false for the whole of CaricaStampa so a second run cannot start while one is
        /// going. The constructor only sets it to true when setup reaches the command creation.
        /// </summary>
        public bool btnIsEnabled
        {
            get { return btnisenabled; }
            set { btnisenabled = value; OnPropertyChanged("btnIsEnabled"); }
        }

        /// <summary>
        /// Setup runs in a fixed order: period, icon, professionals, current company, the company's
        /// professional, and finally the commands. Any early exit leaves the commands null.
        /// </summary>
        public StampaCumulativaVVM(StampaCumulativaProvider provider)
        {
            this.provider = provider;

            StampaCumulativaCorrente = new StampaCumulativa.Model.StampaCumulativa();

            // Month and year are filled first, so every later step and the first checkpoint
            // already see a valid period.
            InfoGlobali.MeseAnnoCorrente(out int mesecorrentetemp, out int annodelmesecorrente, true);

            MeseCorrente = mesecorrentetemp;
            AnnoCorrente = annodelmesecorrente;

            IconaSeleziona = CaricaImmagine("seleziona.png");

            ListaStudi = this.provider.GetStudio();

            // An empty professional list closes the page. The commands and btnIsEnabled are only
            // set in the else branch, so they stay unset here.
            if (ListaStudi.Count == 0)
            {
                MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
                Chiudi();
            }
            else
            {

                //gestione chiamata che proviene da Lista Unico

                if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) RicercaAziende();

                // Reached after the optional company search above; the empty Aziende is replaced
                // at once by the provider's record for IdAziendaCorrente.
                StampaCumulativaCorrente.Azienda = new Aziende();
                StampaCumulativaCorrente.Azienda = this.provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

                // An unknown company closes the LibroUnico page rather than this one, and returns
                // before any command is created.
                if (StampaCumulativaCorrente.Azienda == null)
                {
                    InfoGlobali.ChiudiPagina("LibroUnico");
                    return;
                }

                // A company whose IdStudio is null or 0 cannot be tied to a professional, so the
                // page is closed the same way after a warning.
                if (FunzioniNumeriche.IsNullOrZero(StampaCumulativaCorrente.Azienda.IdStudio))
                {
                    MessageBox.Show("Attenzione manca il professionista nei dati generali dell'azienda.", InfoGlobali.TitoloMessaggio);
                    InfoGlobali.ChiudiPagina("LibroUnico");
                    return;
                }

                // The professional is taken from the already loaded ListaStudi by the company's
                // IdStudio. CaricaAziende later uses this Studio to load the list of companies.
                StampaCumulativaCorrente.Studio = ListaStudi.First(z => z.Id == StampaCumulativaCorrente.Azienda.IdStudio);

                //caricamento Command
                SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), o => true);
                // The can-execute lambdas always return true; the buttons are blocked during a run
                // through btnIsEnabled instead.
                StampaCommand = new DelegateCommand(o => Stampa(), o => true);
                ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

                btnIsEnabled = true;
            }
        }

        /// <summary>
        /// Offers to resume a run whose checkpoint record still exists. ListaSelezioniAnagrafiche
        /// must already be loaded through CaricaSelezioniAnagrafiche, since the saved selection is
        /// looked up in it.
        /// </summary>
        internal void CaricaRipristino()
        {
            // Reads every record stored under the STAMPACUMU key. AggiornaLock keeps one record
            // per run, and only the first one found is used for resuming.
            ObservableCollection<Tabelle> ListaUltimaStampa = TabellaParametri.LetturaTabella("STAMPACUMU", new Tabelle());
            if (ListaUltimaStampa.Count() > 0)
            {
                if (MessageBox.Show("Vuoi riprendere la stampa interrotta?", InfoGlobali.TitoloMessaggio,
                      MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                {
                    Tabelle ultimasessione = ListaUltimaStampa[0];
                    // Descrizione is the fixed-width string built by AggiornaLock. Characters 0–8
                    // hold the professional id and 9–17 the selection id. With professional 12 and
                    // selection 3 it starts "000000012000000003", followed by month "05", four
                    // year digits, eight flag digits, six zeros, a nine-digit company code and a
                    // two-digit step.
                    int idstudio = Convert.ToInt32(ultimasessione.Descrizione.Substring(0, 9));
                    // FirstOrDefault leaves Studio null when the saved professional is no longer
                    // in ListaStudi.
                    StampaCumulativaCorrente.Studio = ListaStudi.FirstOrDefault(x => x.Id == idstudio);
                    int idselezione = Convert.ToInt32(ultimasessione.Descrizione.Substring(9, 9));
                    // A selection id that is no longer present leaves SelezioniAnagrafica null.
                    StampaCumulativaCorrente.SelezioniAnagrafica = ListaSelezioniAnagrafiche.FirstOrDefault(x => x.Id == idselezione);
                    MeseCorrente = Convert.ToInt32(ultimasessione.Descrizione.Substring(18, 2));
                    AnnoCorrente = Convert.ToInt32(ultimasessione.Descrizione.Substring(20, 4));
                    // Characters 24–31 are the flags, in the same order as the steps in
                    // CaricaStampa. They are only ever switched on here, so a flag already ticked
                    // on screen stays on.
                    if (ultimasessione.Descrizione.Substring(24, 1) == "1") StampaCumulativaCorrente.swRiepilogoTFR = true;
                    if (ultimasessione.Descrizione.Substring(25, 1) == "1") StampaCumulativaCorrente.swIrap = true;
                    if (ultimasessione.Descrizione.Substring(26, 1) == "1") StampaCumulativaCorrente.swComunicazioniINAIL = true;
                    if (ultimasessione.Descrizione.Substring(27, 1) == "1") StampaCumulativaCorrente.swStudiSettore = true;
                    if (ultimasessione.Descrizione.Substring(28, 1) == "1") StampaCumulativaCorrente.swProspettiContabili = true;
                    if (ultimasessione.Descrizione.Substring(29, 1) == "1") StampaCumulativaCorrente.swDeleghe = true;
                    if (ultimasessione.Descrizione.Substring(30, 1) == "1") StampaCumulativaCorrente.swListaNetti = true;
                    if (ultimasessione.Descrizione.Substring(31, 1) == "1") StampaCumulativaCorrente.swMaxiDeduzione = true;
                    // Characters 32–37, the six zeros written by AggiornaLock, are skipped.
                    // CodiceRipristino is the code of the last company that finished. The loops
                    // keep codes greater than or equal to it, so that company is printed again on
                    // resume.
                    StampaCumulativaCorrente.CodiceRipristino = Convert.ToInt32(ultimasessione.Descrizione.Substring(38, 9));
                    // Two-digit step number from 1 to 8. CaricaStampa skips every step numbered
                    // below it.
                    StampaCumulativaCorrente.IndiceRipristino = Convert.ToInt32(ultimasessione.Descrizione.Substring(47, 2));
                    // Keeping the record id makes later checkpoints overwrite this same record,
                    // and lets the end of CaricaStampa delete it.
                    StampaCumulativaCorrente.IdTabella = ultimasessione.Id;
                    // With Azienda cleared, a resume whose selection could not be found makes
                    // Stampa stop with its warning instead of printing the single company.
                    StampaCumulativaCorrente.Azienda = null;
                }
                else
                {
                    // Declining deletes every saved checkpoint, so the question is not asked again
                    // on the next load.
                    foreach (var item in ListaUltimaStampa)
                    {
                        TabellaParametri.CancellaTabella(item.Id);
                    }
                }
            }
        }
        /// <summary>
        /// Modal company search. Cancelling leaves the global current company untouched; a choice
        /// stores its Id, narrowed to short, and its name as the current company.
        /// </summary>
        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda ricerca = new GestioneAnagrafica.WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendatrovata = ricerca.ShowDialog();
            if (aziendatrovata == null) return;
            InfoGlobali.IdAziendaCorrente = (short)aziendatrovata.Id;
            InfoGlobali.AziendaCorrente = aziendatrovata.RagionprineVane;
        }

        /// <summary>
        /// Replaces the current view with the selection editor. It is built from ListaAziende,
        /// which CaricaAziende must have loaded before this runs.
        /// </summary>
        private void SelezioniAnagrafiche()
        {

            ObservableCollection<GestioneAnagrafica.Model.AnagraficaSelezione> listaselezioni = new ObservableCollection<GestioneAnagrafica.Model.AnagraficaSelezione>();
            foreach (var item in ListaAziende)
                listaselezioni.Add(new GestioneAnagrafica.Model.AnagraficaSelezione() { Id = item.Id, Codice = item.Codice, RagionprineVane = item.RagionprineVane });

            // The top of the stack is the control now on screen. It stays in the stack under the
            // new control.
            UserControl uc = ListaUC.Peek();

            // The stack is handed to the selection control along with the list.
            GestioneAnagrafica.UCSelezioniAnagrafiche selezioni = new GestioneAnagrafica.UCSelezioniAnagrafiche(listaselezioni, ListaUC);
            ListaUC.Push(selezioni);

            // The current control's parent must be a Grid, because the as-cast yields null for any
            // other parent.
            Grid parentloginpage = uc.Parent as Grid;

            // The old control is removed before the new one is added, so the Grid shows only the
            // selection editor in the same cell.
            parentloginpage.Children.Remove(uc);
            parentloginpage.Children.Add(selezioni);
        }

        /// <summary>
        /// Must run before CaricaRipristino, which resolves the saved selection id against this
        /// list.
        /// </summary>
        public void CaricaSelezioniAnagrafiche()
        {
            ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }

        /// <summary>
        /// Validates the request on the UI thread, then starts the print on a new thread.
        /// </summary>
        private void Stampa()
        {
            // Returns without any message when no report is ticked.
            if (!StampaCumulativaCorrente.swRiepilogoTFR &&
                !StampaCumulativaCorrente.swIrap &&
                !StampaCumulativaCorrente.swComunicazioniINAIL &&
                !StampaCumulativaCorrente.swProspettiContabili &&
                !StampaCumulativaCorrente.swDeleghe &&
                !StampaCumulativaCorrente.swListaNetti &&
                !StampaCumulativaCorrente.swStudiSettore &&
                !StampaCumulativaCorrente.swMaxiDeduzione) return;
            // At least one target is needed: a selection, or the single company set by the
            // constructor or by CaricaAziende.
            if (StampaCumulativaCorrente.SelezioniAnagrafica == null &&
                StampaCumulativaCorrente.Azienda == null)
            {
                MessageBox.Show("Attenzione selezionare l'azienda o una selezione anagrafica.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // The lambda runs CaricaStampa, which reads the shared state directly, so the values
            // are not copied at start.
            Thread thread = new Thread(() =>
             {
                 CaricaStampa();
             });
            // The print runs on bridator own STA thread so the UI stays responsive while the per-report
            // view models, which may create WPF objects, still get the apartment they need.
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
        }

        /// <summary>
        /// Runs the flagged steps in the fixed order 1 to 8. Each step has a selection branch that
        /// loops over companies, copies PDFs, merges and checkpoints, and a single-company branch
        /// that only prints and copies.
        /// </summary>
        private void CaricaStampa()
        {
            // Disabled for the whole run; it is re-enabled only at the end of this method.
            btnIsEnabled = false;
            List<Aziende> listaaziende = new List<Aziende>();
            // The company list is built only for a selection. Without one it stays empty and every
            // step takes its single-company branch.
            if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
            {
                // swTutte takes every company of the professional loaded in ListaAziende.
                if (StampaCumulativaCorrente.SelezioniAnagrafica.swTutte == true) listaaziende = ListaAziende.ToList();
                else
                {
                    // Detail ids are matched against ListaAziende, and ids not found there are
                    // skipped.
                    foreach (int idazienda in StampaCumulativaCorrente.SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                    {
                        Aziende recordazienda = ListaAziende.FirstOrDefault(z => z.Id == idazienda);
                        if (recordazienda != null) listaaziende.Add(recordazienda);
                    }
                }
            }

            // Riepilogo TFR
            int indice = 1;
            // A step runs when its flag is set and either no resume is pending or the saved step
            // number is not above this one. For example, IndiceRipristino 3 skips steps 1 and 2
            // and runs steps 3 to 8 if they are flagged.
            if (StampaCumulativaCorrente.swRiepilogoTFR && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                RiepilogoTFRProvider provprovider = new RiepilogoTFRProvider();
                RiepilogoTFRVVM vmriepilogo = new RiepilogoTFRVVM(provprovider);

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    // The target folder is \\server\share\StampeExport\RiepilogoTFR\ followed by
                    // the year, and the merged file RiepilogoTFR.pdf sits inside it.
                    string cartellafile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                    cartellafile += @"\StampeExport\RiepilogoTFR\" + annocorrente.ToString();
                    string nomefilepdfriepilogtfr = cartellafile + @"\RiepilogoTFR" + ".pdf";
                    MergePdf pdfriepilogocol = new MergePdf(nomefilepdfriepilogtfr);

                    // Companies run in ascending code order, which is what lets a saved code stand
                    // for "everything below is done". With CodiceRipristino 45, codes 12 and 30
                    // are skipped, 45 is printed again and 60 follows.
                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        // Testo is the progress line shown during the run.
                        StampaCumulativaCorrente.Testo = "Stampa riepilogo TFR azienda " + recordazienda.RagionprineVane;

                        // A fresh model for each company, so nothing from the previous company's
                        // settings carries over.
                        vmriepilogo.GestioneRiepilogoTFR = new RiepilogoTFR.Model.GestioneRiepilogoTFR();
                        vmriepilogo.GestioneRiepilogoTFR.Azienda = recordazienda;
                        vmriepilogo.GestioneRiepilogoTFR.MeseCorrente = MeseCorrente;
                        vmriepilogo.GestioneRiepilogoTFR.AnnoCorrente = AnnoCorrente;
                        // Each run uses the fixed print type T and alphabetical ordering A.
                        vmriepilogo.TipoStampaCorrente = new Tabelle { Codice = "T", Descrizione = "Tabulato" };
                        vmriepilogo.GestioneRiepilogoTFR.OrdineStampa = new Tabelle { Codice = "A", Descrizione = "Alfabetica" };
                        vmriepilogo.swRichiamoStampaEsterno = true;
                        vmriepilogo.CaricaStampaRiepilogoTFR();

                        // Copies the company's file from its per-company folder, if present, into
                        // this report's folder, where the next call picks it up.
                        CopiaFilePDF(vmriepilogo.GestioneRiepilogoTFR.Azienda.Codice.ToString("0000"), vmriepilogo.GestioneRiepilogoTFR.AnnoCorrente.ToString("0000"), "RiepilogoTFR");

                        // The file name must match the one CopiaFilePDF writes: "Azienda " plus
                        // the four-digit code.
                        AggiungiFileAlPDF(cartellafile + @"\Azienda " +
                          vmriepilogo.GestioneRiepilogoTFR.Azienda.Codice.ToString("0000") + ".pdf", pdfriepilogocol);

                        // The checkpoint is written only after the company is fully done, so an
                        // interruption repeats at most this company.
                        AggiornaLock(recordazienda.Codice, indice);

                    }
                    // The resume code only applies to the first step that runs. Clearing it makes
                    // every later step start again from the lowest code.
                    StampaCumulativaCorrente.CodiceRipristino = null;

                    // Merging happens once, after all companies have been appended.
                    pdfriepilogocol.MergeDocs();
                }
                else
                {
                    // Single-company branch: no merge and no checkpoint, since AggiornaLock needs
                    // SelezioniAnagrafica.
                    StampaCumulativaCorrente.Testo = "Stampa riepilogo TFR azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;

                    vmriepilogo.GestioneRiepilogoTFR = new RiepilogoTFR.Model.GestioneRiepilogoTFR();
                    vmriepilogo.GestioneRiepilogoTFR.Azienda = (GestioneAnagrafica.Model.Aziende)StampaCumulativaCorrente.Azienda;
                    vmriepilogo.GestioneRiepilogoTFR.MeseCorrente = MeseCorrente;
                    vmriepilogo.GestioneRiepilogoTFR.AnnoCorrente = AnnoCorrente;
                    vmriepilogo.TipoStampaCorrente = new Tabelle { Codice = "T", Descrizione = "Tabulato" };
                    vmriepilogo.GestioneRiepilogoTFR.OrdineStampa = new Tabelle { Codice = "A", Descrizione = "Alfabetica" };
                    vmriepilogo.swRichiamoStampaEsterno = true;
                    vmriepilogo.CaricaStampaRiepilogoTFR();

                    CopiaFilePDF(vmriepilogo.GestioneRiepilogoTFR.Azienda.Codice.ToString("0000"), vmriepilogo.GestioneRiepilogoTFR.AnnoCorrente.ToString("0000"), "RiepilogoTFR");
                }
            }

            // IRAP
            indice = 2;
            // Step 2 follows the same pattern as step 1, with the IRAP view model and folder.
            if (StampaCumulativaCorrente.swIrap && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                IrapProvider provprovider = new IrapProvider();
                IrapVVM vmirap = new IrapVVM(provprovider);

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    string cartellafile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                    cartellafile += @"\StampeExport\IRAP\" + annocorrente.ToString();
                    string nomefilepdfirap = cartellafile + @"\IRAP" + ".pdf";
                    MergePdf pdfirapcol = new MergePdf(nomefilepdfirap);

                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        StampaCumulativaCorrente.Testo = "Stampa IRAP azienda " + recordazienda.RagionprineVane;

                        // The IRAP model has its own company type, so only Id, Codice and the name
                        // are copied across.
                        vmirap.IrapCorrente = new Irap.Model.Irap();
                        vmirap.IrapCorrente.Azienda = new Irap.Model.Aziende();
                        vmirap.IrapCorrente.Azienda.Id = recordazienda.Id;
                        vmirap.IrapCorrente.Azienda.Codice = recordazienda.Codice;
                        vmirap.IrapCorrente.Azienda.RagionprineVane = recordazienda.RagionprineVane;
                        // The period is always the whole year, January to December of
                        // AnnoCorrente.
                        vmirap.IrapCorrente.MeseInizio = 1;
                        vmirap.IrapCorrente.AnnoInizio = AnnoCorrente;
                        vmirap.IrapCorrente.MeseFine = 12;
                        vmirap.IrapCorrente.AnnoFine = AnnoCorrente;
                        vmirap.IrapCorrente.TipoStampa = new Tabelle { Codice = "D", Descrizione = "Dettaglio dipendenti" };
                        // DalMese and AlMese are year×100+month, so a year of 2000 gives 200001
                        // and 200012.
                        vmirap.IrapCorrente.DalMese = AnnoCorrente * 100 + 1;
                        vmirap.IrapCorrente.AlMese = AnnoCorrente * 100 + 12;
                        vmirap.swRichiamoStampaEsterno = true;
                        vmirap.CaricaStampaIrap();

                        // Unlike step 1, the year comes from AnnoCorrente rather than from the
                        // report model.
                        CopiaFilePDF(vmirap.IrapCorrente.Azienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "IRAP");

                        AggiungiFileAlPDF(cartellafile + @"\Azienda " +
                          vmirap.IrapCorrente.Azienda.Codice.ToString("0000") + ".pdf", pdfirapcol);

                        AggiornaLock(recordazienda.Codice, indice);

                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;

                    pdfirapcol.MergeDocs();
                }
                else
                {
                    StampaCumulativaCorrente.Testo = "Stampa IRAP azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;

                    vmirap.IrapCorrente = new Irap.Model.Irap();
                    vmirap.IrapCorrente.Azienda = new Irap.Model.Aziende();
                    vmirap.IrapCorrente.Azienda.Id = StampaCumulativaCorrente.Azienda.Id;
                    vmirap.IrapCorrente.Azienda.Codice = StampaCumulativaCorrente.Azienda.Codice;
                    vmirap.IrapCorrente.Azienda.RagionprineVane = StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmirap.IrapCorrente.MeseInizio = 1;
                    vmirap.IrapCorrente.AnnoInizio = AnnoCorrente;
                    vmirap.IrapCorrente.MeseFine = 12;
                    vmirap.IrapCorrente.AnnoFine = AnnoCorrente;
                    vmirap.IrapCorrente.TipoStampa = new Tabelle { Codice = "D", Descrizione = "Dettaglio dipendenti" };
                    vmirap.IrapCorrente.DalMese = AnnoCorrente * 100 + 1;
                    vmirap.IrapCorrente.AlMese = AnnoCorrente * 100 + 12;
                    vmirap.swRichiamoStampaEsterno = true;
                    vmirap.CaricaStampaIrap();

                    CopiaFilePDF(vmirap.IrapCorrente.Azienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "IRAP");
                }
            }

            //Comunicazioni INAIL

            indice = 3;
            // Step 3, the INAIL communications, are printed by company Id.
            if (StampaCumulativaCorrente.swComunicazioniINAIL && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                AutoliquidazioneInailProvider provprovider = new AutoliquidazioneInailProvider();
                AutoliquidazioneInailVVM vmautoliquidazione = new AutoliquidazioneInailVVM(provprovider);
                // The calculation year is set once for all companies and later also names the
                // per-year folders.
                vmautoliquidazione.AnnoCalcolo = AnnoCorrente;

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {

                    string cartellafile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                    cartellafile += @"\StampeExport\ComunicazioneINAIL\" + annocorrente.ToString();

                    string nomefilepdfinail = cartellafile + @"\ComunicazioneINAIL" + ".pdf";
                    MergePdf pdfinailcol = new MergePdf(nomefilepdfinail);
                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {

                        // Here the progress text also carries the company code.
                        StampaCumulativaCorrente.Testo = "Stampa comunicazioni INAIL azienda " + recordazienda.Codice.ToString() + " " + recordazienda.RagionprineVane;
                        vmautoliquidazione.StampaComunicazioni(recordazienda.Id);


                        CopiaFilePDF(recordazienda.Codice.ToString("0000"), vmautoliquidazione.AnnoCalcolo.ToString("0000"), "ComunicazioneINAIL");

                        AggiungiFileAlPDF(cartellafile + @"\Azienda " +
                        recordazienda.Codice.ToString("0000") + ".pdf", pdfinailcol);

                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;

                    pdfinailcol.MergeDocs();
                }
                else
                {
                    StampaCumulativaCorrente.Testo = "Stampa comunicazioni INAIL azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmautoliquidazione.StampaComunicazioni(StampaCumulativaCorrente.Azienda.Id);
                    CopiaFilePDF(StampaCumulativaCorrente.Azienda.Codice.ToString("0000"), vmautoliquidazione.AnnoCalcolo.ToString("0000"), "ComunicazioneINAIL");


                }
            }

            //Studi di settore

            indice = 4;
            if (StampaCumulativaCorrente.swStudiSettore && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                StudiSettoreProvider provprovider = new StudiSettoreProvider();
                StudiSettoreVVM vmsettore = new StudiSettoreVVM(provprovider);
                vmsettore.StudiSettoreCorrente.Anno = AnnoCorrente;
                vmsettore.StudiSettoreCorrente.TipoStampa = vmsettore.ListaTipiStampa.First(x => x.Codice == "I");
                vmsettore.StudiSettoreCorrente.swRichiamoEsterno = true;
                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    string cartellafile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                    cartellafile += @"\StampeExport\StudiSettore\" + annocorrente.ToString();

                    string nomefilepdfstudisettore = cartellafile + @"\StudiSettore" + ".pdf";
                    MergePdf pdfstudisettorecol = new MergePdf(nomefilepdfstudisettore);

                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        // The company is looked up in the sector-study model's own list by Id.
                        // When it is not found, CaricaAttivita is skipped but StampaStudiSettore
                        // still runs.
                        vmsettore.StudiSettoreCorrente.Azienda = vmsettore.ListaAziende.FirstOrDefault(z => z.Id == recordazienda.Id);

                        if (vmsettore.StudiSettoreCorrente.Azienda != null) vmsettore.CaricaAttivita();

                        StampaCumulativaCorrente.Testo = "Stampa studi di settore azienda " + recordazienda.Codice.ToString() + " " + recordazienda.RagionprineVane;
                        vmsettore.StampaStudiSettore();

                        CopiaFilePDF(recordazienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "StudiSettore");

                        AggiungiFileAlPDF(cartellafile + @"\Azienda " +
                        recordazienda.Codice.ToString("0000") + ".pdf", pdfstudisettorecol);
                        

                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;

                    pdfstudisettorecol.MergeDocs();
                }
                else
                {
                    StampaCumulativaCorrente.Testo = "Stampa studi di settore azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmsettore.StudiSettoreCorrente.Azienda = vmsettore.ListaAziende.FirstOrDefault(z => z.Id == StampaCumulativaCorrente.Azienda.Id);
                    if (vmsettore.StudiSettoreCorrente.Azienda != null) vmsettore.CaricaAttivita();
                    vmsettore.StampaStudiSettore();
                    CopiaFilePDF(StampaCumulativaCorrente.Azienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "StudiSettore");
                }
            }

            // Prospetti contabili
            indice = 5;
            // Step 5 has no PDF copy and no merge. Each company gets two calculate-and-print
            // passes plus a payment summary.
            if (StampaCumulativaCorrente.swProspettiContabili && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                ProspettiContabiliProvider provprovider = new ProspettiContabiliProvider();
                ProspettiContabiliVVM vmprospcontabili = new ProspettiContabiliVVM(provprovider);

                vmprospcontabili.AnnoCorrente = AnnoCorrente;
                vmprospcontabili.MeseCorrente = MeseCorrente;
                vmprospcontabili.swEsterno = true;
                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {

                    // Only the companies still left after the resume filter are checked. The
                    // provider returns the codes that lack statements for the period.
                    List<int> listafattureassenti = provider.checkprospetti(listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice).Select(x => x.Codice), MeseCorrente, AnnoCorrente);

                    if (listafattureassenti.Count > 0)
                    {
                        // The question is raised from the print thread, and the run waits for the
                        // answer.
                        MessageBoxResult risultato = MessageBox.Show("Risultano aziende, tra quelle selezionate, per le quali non sono stati calcolati i prospetti, vuoi l'elenco", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (risultato == MessageBoxResult.Yes)
                        {


                            // The list starts with a heading made of the two-digit month and
                            // four-digit year.
                            StringBuilder sb = new StringBuilder("Prospetti mancanti " + MeseCorrente.ToString("00") + " " + AnnoCorrente.ToString("0000"));
                            // Codes come out sorted; a code not found in the selected companies is
                            // left out.
                            foreach (var item in listafattureassenti.OrderBy(x => x))
                            {
                                Aziende azienda = listaaziende.FirstOrDefault(x => x.Codice == item);
                                if (azienda != null)
                                    sb.AppendLine(azienda.Codice.ToString() + " " + azienda.DescrizioneInterna);
                            }

                            // The timestamp in the name keeps each run's list in bridator own file; hh
                            // is the 12-hour clock, so runs twelve hours apart within the same day
                            // and second would get the same name.
                            string nomelogpath = Path.GetTempPath() + "prospettimancanti" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".txt";

                            // The list is written to the user's temp folder and then opened with
                            // Varie.ProcessStart.
                            StreamWriter sw3 = new StreamWriter(nomelogpath);
                            sw3.Write(sb.ToString());
                            sw3.Flush();
                            sw3.Close();
                            Varie.ProcessStart(nomelogpath);
                        }
                    }


                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        StampaCumulativaCorrente.Testo = "Stampa prospetti contabili azienda " + recordazienda.RagionprineVane;
                        vmprospcontabili.AziendaCorrente = recordazienda;
                        // Grouping code 1 is calculated and printed first. Grouping 2 then
                        // replaces it on the same model for the second pass.
                        vmprospcontabili.GestioneProspettoContabile.TipoRaggruppamento = vmprospcontabili.ListaRaggrupamento.First(x => x.Codice == "1");
                        // Log entries mark only the start of the first calculation and the first
                        // print for each company.
                        RegistraLogOperazione("cumulativa", "inizio calcolo 1 azienda " + recordazienda.Codice.ToString());
                        vmprospcontabili.CalcoloProspettoContabile(true);
                        RegistraLogOperazione("cumulativa", "inizio stampa 1 azienda " + recordazienda.Codice.ToString());
                        vmprospcontabili.StampaProspettoContabile(true);
                        vmprospcontabili.GestioneProspettoContabile.TipoRaggruppamento = vmprospcontabili.ListaRaggrupamento.First(x => x.Codice == "2");
                        vmprospcontabili.CalcoloProspettoContabile(true);
                        vmprospcontabili.StampaProspettoContabile(true);
                        // The payment summary is printed once, after both groupings.
                        vmprospcontabili.StampaProspettoVersamenti(true);
                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;
                }
                else
                {
                    StampaCumulativaCorrente.Testo = "Stampa prospetti contabili azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmprospcontabili.AziendaCorrente = (GestioneAnagrafica.Model.Aziende)StampaCumulativaCorrente.Azienda;
                    vmprospcontabili.GestioneProspettoContabile.TipoRaggruppamento = vmprospcontabili.ListaRaggrupamento.First(x => x.Codice == "1");
                    vmprospcontabili.CalcoloProspettoContabile(true);
                    vmprospcontabili.StampaProspettoContabile(true);
                    vmprospcontabili.GestioneProspettoContabile.TipoRaggruppamento = vmprospcontabili.ListaRaggrupamento.First(x => x.Codice == "2");
                    vmprospcontabili.CalcoloProspettoContabile(true);
                    vmprospcontabili.StampaProspettoContabile(true);
                    vmprospcontabili.StampaProspettoVersamenti(true);
                }
            }

            //deleghe
            indice = 6;
            // Step 6 prints the payment forms through StampaEsterna, passing the company Id and
            // also setting AziendaCorrente first.
            if (StampaCumulativaCorrente.swDeleghe && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                DelegheProvider provprovider = new DelegheProvider();
                DelegheVVM vmdeleghe = new DelegheVVM(provprovider, true);
                vmdeleghe.AnnoCorrente = AnnoCorrente;
                vmdeleghe.MeseCorrente = MeseCorrente;

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        vmdeleghe.AziendaCorrente = recordazienda;
                        StampaCumulativaCorrente.Testo = "Stampa deleghe azienda " + recordazienda.RagionprineVane;
                        vmdeleghe.StampaEsterna(recordazienda.Id);
                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;
                }
                else
                {
                    vmdeleghe.AziendaCorrente = (GestioneAnagrafica.Model.Aziende)StampaCumulativaCorrente.Azienda;
                    StampaCumulativaCorrente.Testo = "Stampa deleghe azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmdeleghe.StampaEsterna(StampaCumulativaCorrente.Azienda.Id);
                }
            }

            //lista netti
            indice = 7;
            // Step 7 prints the net pay list. The company is taken from the net-pay model's own
            // LAziende by Id and may be null when it is not found there.
            if (StampaCumulativaCorrente.swListaNetti && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                ListaNettiProvider provprovider = new ListaNettiProvider();
                ListaNettiVVM vmlistanetti = new ListaNettiVVM(provprovider, true);
                vmlistanetti.AnnoCorrente = AnnoCorrente;
                vmlistanetti.MeseCorrente = MeseCorrente;
                // Licence code 21 selects the cedolino type whose Id is 0 as the filter; any other
                // licence leaves the filter as the view model set it.
                if (InfoGlobali.LicenzaUso == "21")//servizio
                    vmlistanetti.CedoliniTipiFiltro = vmlistanetti.ListaCedoliniTipi.First(x => x.Id == 0);

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        vmlistanetti.AziendaCorrente = vmlistanetti.LAziende.FirstOrDefault(x => x.Id == recordazienda.Id);
                        StampaCumulativaCorrente.Testo = "Stampa lista netti azienda " + recordazienda.RagionprineVane;
                        vmlistanetti.Stampa();
                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;
                }
                else
                {
                    vmlistanetti.AziendaCorrente = vmlistanetti.LAziende.FirstOrDefault(x => x.Id == StampaCumulativaCorrente.Azienda.Id);
                    StampaCumulativaCorrente.Testo = "Stampa lista netti azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmlistanetti.Stampa();
                }
            }

            //maxideduzione
            indice = 8;
            // Step 8 repeats the IRAP setup of step 2 but calls Maxideduzione instead of
            // CaricaStampaIrap.
            if (StampaCumulativaCorrente.swMaxiDeduzione && (StampaCumulativaCorrente.IndiceRipristino == null || StampaCumulativaCorrente.IndiceRipristino <= indice))
            {
                IrapProvider provprovider = new IrapProvider();
                IrapVVM vmirap = new IrapVVM(provprovider);

                if (StampaCumulativaCorrente.SelezioniAnagrafica != null)
                {
                    string cartellafile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa;
                    cartellafile += @"\StampeExport\IRAP\" + annocorrente.ToString();
                    // The maxi-deduction uses the same IRAP folder as step 2 but merges into bridator
                    // own file name, so the two merged files sit side by side.
                    string nomefilepdfirap = cartellafile + @"\MaxiDeduzioneDlgs216-23" + ".pdf";
                    MergePdf pdfirapcol = new MergePdf(nomefilepdfirap);

                    foreach (Aziende recordazienda in listaaziende.Where(z => (StampaCumulativaCorrente.CodiceRipristino == null || z.Codice >= StampaCumulativaCorrente.CodiceRipristino)).OrderBy(o => o.Codice))
                    {
                        StampaCumulativaCorrente.Testo = "Stampa maxideduzione Dlgs.216/23 azienda " + recordazienda.RagionprineVane;

                        vmirap.IrapCorrente = new Irap.Model.Irap();
                        vmirap.IrapCorrente.Azienda = new Irap.Model.Aziende();
                        vmirap.IrapCorrente.Azienda.Id = recordazienda.Id;
                        vmirap.IrapCorrente.Azienda.Codice = recordazienda.Codice;
                        vmirap.IrapCorrente.Azienda.RagionprineVane = recordazienda.RagionprineVane;
                        vmirap.IrapCorrente.MeseInizio = 1;
                        vmirap.IrapCorrente.AnnoInizio = AnnoCorrente;
                        vmirap.IrapCorrente.MeseFine = 12;
                        vmirap.IrapCorrente.AnnoFine = AnnoCorrente;
                        vmirap.IrapCorrente.TipoStampa = new Tabelle { Codice = "D", Descrizione = "Dettaglio dipendenti" };
                        vmirap.IrapCorrente.DalMese = AnnoCorrente * 100 + 1;
                        vmirap.IrapCorrente.AlMese = AnnoCorrente * 100 + 12;
                        vmirap.swRichiamoStampaEsterno = true;
                        vmirap.Maxideduzione();

                        // The copy goes to a StampeExport folder named MaxiDeduzioneDlgs216-23
                        // under the year, taken from the per-company file of the same name.
                        CopiaFilePDF(vmirap.IrapCorrente.Azienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "MaxiDeduzioneDlgs216-23");

                        AggiungiFileAlPDF(cartellafile + @"\Azienda " +
                          vmirap.IrapCorrente.Azienda.Codice.ToString("0000") + ".pdf", pdfirapcol);

                        AggiornaLock(recordazienda.Codice, indice);
                    }
                    StampaCumulativaCorrente.CodiceRipristino = null;

                    pdfirapcol.MergeDocs();

                }
                else
                {
                    StampaCumulativaCorrente.Testo = "Stampa maxideduzione Dlgs.216/23 azienda " + StampaCumulativaCorrente.Azienda.RagionprineVane;

                    vmirap.IrapCorrente = new Irap.Model.Irap();
                    vmirap.IrapCorrente.Azienda = new Irap.Model.Aziende();
                    vmirap.IrapCorrente.Azienda.Id = StampaCumulativaCorrente.Azienda.Id;
                    vmirap.IrapCorrente.Azienda.Codice = StampaCumulativaCorrente.Azienda.Codice;
                    vmirap.IrapCorrente.Azienda.RagionprineVane = StampaCumulativaCorrente.Azienda.RagionprineVane;
                    vmirap.IrapCorrente.MeseInizio = 1;
                    vmirap.IrapCorrente.AnnoInizio = AnnoCorrente;
                    vmirap.IrapCorrente.MeseFine = 12;
                    vmirap.IrapCorrente.AnnoFine = AnnoCorrente;
                    vmirap.IrapCorrente.TipoStampa = new Tabelle { Codice = "D", Descrizione = "Dettaglio dipendenti" };
                    vmirap.IrapCorrente.DalMese = AnnoCorrente * 100 + 1;
                    vmirap.IrapCorrente.AlMese = AnnoCorrente * 100 + 12;
                    vmirap.swRichiamoStampaEsterno = true;
                    vmirap.Maxideduzione();

                    CopiaFilePDF(vmirap.IrapCorrente.Azienda.Codice.ToString("0000"), AnnoCorrente.ToString("0000"), "MaxiDeduzioneDlgs216-23");
                }
            }
            // On a normal finish the checkpoint record is deleted. If the run stops before this
            // point the record stays, and CaricaRipristino offers to resume it.
            if (StampaCumulativaCorrente.IdTabella != null) TabellaParametri.CancellaTabella(StampaCumulativaCorrente.IdTabella.Value);
            // All resume fields are cleared, so the next run starts from step 1 and the lowest
            // company code.
            StampaCumulativaCorrente.CodiceRipristino = null;
            StampaCumulativaCorrente.IndiceRipristino = null;
            StampaCumulativaCorrente.IdTabella = null;
            StampaCumulativaCorrente.Testo = string.Empty;
            btnIsEnabled = true;
            MessageBox.Show("Fine elaborazione!");
        }

        /// <summary>
        /// Appends one line, prefixed with the short time, to LogProspetti.txt in the shared
        /// StampeExport folder; append mode creates the file when it is missing.
        /// </summary>
        private void RegistraLog(string nota)
        {
            string nomelogpath = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\LogProspetti.txt";

            StreamWriter sw3 = new StreamWriter(nomelogpath, true);
            sw3.WriteLine(DateTime.Now.ToShortTimeString() + " " + nota);
            sw3.Flush();
            sw3.Close();
        }

        /// <summary>
        /// Saves the checkpoint that CaricaRipristino reads back. It uses SelezioniAnagrafica.Id,
        /// so it is only called from the selection branches.
        /// </summary>
        private void AggiornaLock(short codiceazienda, int indicestampa)
        {
            // Builds the 49-character string. With professional 12, selection 3, month 5, TFR and
            // INAIL ticked, company 45 and step 3 it reads "000000012" "000000003" "05", the year,
            // "10100000" "000000" "000000045" "03". The widths must stay in step with the
            // Substring offsets in CaricaRipristino.
            string testodescrizione = StampaCumulativaCorrente.Studio.Id.ToString("000000000");
            testodescrizione += StampaCumulativaCorrente.SelezioniAnagrafica.Id.ToString("000000000");
            testodescrizione += MeseCorrente.ToString("00");
            testodescrizione += AnnoCorrente.ToString("0000");
            testodescrizione += StampaCumulativaCorrente.swRiepilogoTFR ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swIrap ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swComunicazioniINAIL ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swStudiSettore ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swProspettiContabili ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swDeleghe ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swListaNetti ? "1" : "0";
            testodescrizione += StampaCumulativaCorrente.swMaxiDeduzione ? "1" : "0";
            // Six filler zeros fill characters 32–37, which CaricaRipristino skips.
            testodescrizione += "000000";
            testodescrizione += codiceazienda.ToString("000000000");
            testodescrizione += indicestampa.ToString("00");

            Tabelle parametrostampa = new Tabelle();
            // The first call of a run creates a new record under the STAMPACUMU key; later calls
            // reload that record by IdTabella and overwrite bridator text, so one run keeps a single
            // record.
            if (StampaCumulativaCorrente.IdTabella == null)
                parametrostampa = new Tabelle { Codice = "STAMPACUMU" };
            else
                TabellaParametri.LetturaTabella(StampaCumulativaCorrente.IdTabella.Value, parametrostampa);

            parametrostampa.Descrizione = testodescrizione;
            TabellaParametri.AggiornaTabella(parametrostampa, "STAMPACUMU");
            // The id is read back after saving, so the next call of this run reloads and
            // overwrites the same record.
            StampaCumulativaCorrente.IdTabella = parametrostampa.Id;
        }

        /// <summary>
        /// Appends a company's PDF to the merge only when the file exists. Companies that produced
        /// no file add no pages and raise no error.
        /// </summary>
        private void AggiungiFileAlPDF(string nomefile, MergePdf collezionepdf)
        {
            if (File.Exists(nomefile))
            {
                // The two true arguments are passed through to ClonePdf unchanged; its stream is
                // what the merge receives.
                ClonePdf filepdf = new ClonePdf(nomefile, true, true);
                collezionepdf.AggiungiPdf(filepdf.StreamPdf());
            }
        }

        /// <summary>
        /// Copies one company's report file from its per-company folder into the per-report folder.
        /// For code "0045", year Y and type "IRAP", \\server\share\StampeExport\Azienda
        /// 0045\Y\IRAP.pdf becomes \\server\share\StampeExport\IRAP\Y\Azienda 0045.pdf. Inside this
        /// method, the annocorrente parameter hides the field of the same name.
        /// </summary>
        private void CopiaFilePDF(string aziendacodice, string annocorrente, string tipostampa)
        {
            //crea eventuale sottocartella
            string pathnew = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + tipostampa + @"\" + annocorrente;
            // The report folder is created on first use, so the copy below has a destination.
            if (!Directory.Exists(pathnew))
                Directory.CreateDirectory(pathnew);
            //copia azienda nella cartella
            string pathazienda = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\";
            pathazienda += @"Azienda " + aziendacodice + @"\" + annocorrente + @"\" + tipostampa + ".pdf";
            // A missing source file is skipped without error; an existing target is overwritten.
            if (File.Exists(pathazienda))
                File.Copy(pathazienda, pathnew + @"\Azienda " + aziendacodice + ".pdf", true);
        }

        /// <summary>
        /// Closes this page by the key StampaCumulativa, unlike the constructor's error exits,
        /// which close LibroUnico.
        /// </summary>
        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("StampaCumulativa");
        }

        /// <summary>
        /// Loads the companies of the current professional. It returns without changes when there
        /// is no model or no professional.
        /// </summary>
        public void CaricaAziende()
        {
            if (StampaCumulativaCorrente == null || StampaCumulativaCorrente.Studio == null) return;
            ListaAziende = provider.CaricaAziende(StampaCumulativaCorrente.Studio.Id);
            if (ListaAziende.Count() != 0)
            {
                // It reads StampaCumulativaCorrente.Azienda.Id, so a current company must be set.
                // The constructor's company is kept if it belongs to the list; otherwise the first
                // company becomes current.
                var primaazienda = ListaAziende.FirstOrDefault(z => z.Id == StampaCumulativaCorrente.Azienda.Id);
                if (primaazienda == null)
                    StampaCumulativaCorrente.Azienda = ListaAziende.First();
            }
        }
    }
}
