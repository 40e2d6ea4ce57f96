/*
 * View-model for the annual closing screen. The constructor loads the studios with a leading
 * "Tutti" entry, and choosing a studio reloads the companies. The execute command runs the closing
 * on a BackgroundWorker under a table lock named "chiusureannuali". The companies to process come
 * from AziendaFiltro if it is set, otherwise from the selected SelezioniAnagrafica (all of them,
 * or the listed ids), otherwise from every loaded company. They are processed in Codice order: the
 * three sw flags choose which provider closing calls run, their text goes into Resoconto, and
 * CalcolaForza results go into ResocontoForza.
 */
using ChiusureAnnuali.DataAccess;
using ChiusureAnnuali.Model;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;

namespace ChiusureAnnuali.VVModel
{
    public class ChiusureAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Navigation stack of user controls, assigned by the hosting page. SelezioniAnagrafiche
        /// peeks its top control, so the stack must be non-empty by then.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Starts true. The closing worker sets it to false, and only a completion without error
        /// sets it back to true.
        /// </summary>
        private bool abilitaesegui = true;
        /// <summary>
        /// Filled from InfoGlobali in the constructor and passed as the year to every provider
        /// call.
        /// </summary>
        private int annocorrente;

        private ChiusureAnnualiProvider provider;

        // icone
        private BitmapImage iconaseleziona;

        /// <summary>
        /// Each list is replaced as a whole through its property, so bound views see a new
        /// collection rather than in-place edits.
        /// </summary>
        private ObservableCollection<Studio> listastudi;
        private ObservableCollection<ChiusureAnnuali.Model.Aziende> listaaziende;
        private ObservableCollection<Model.SelezioniAnagrafiche> listaselezionianagrafiche;

        /// <summary>
        /// Starts as the "Tutti" entry, whose Id is null.
        /// </summary>
        private Studio studiofiltro;
        private ChiusureAnnuali.Model.Aziende aziendafiltro;
        /// <summary>
        /// All three flags are set true in the constructor. The per-company closing loop runs only
        /// while at least one is true, but the forza pass runs regardless.
        /// </summary>
        private bool swdatiazienda = false;
        private bool swdatirapportolavoro = false;
        private bool swdatianagrafica = false;

        private Model.SelezioniAnagrafiche selezionaanagrafica;

        /// <summary>
        /// Both reports are reset to empty before each run and then built up with += from the
        /// worker thread.
        /// </summary>
        private string resoconto = null;
        private string resocontoforza = null;
        /// <summary>
        /// Reset to empty after each company and again at the end of each worker run.
        /// </summary>
        private string messaggio;


        /// <summary>
        /// Every can-execute predicate returns true, so execution is never gated here; the lock
        /// check and the confirmation dialogs decide whether work starts.
        /// </summary>
        public DelegateCommand SelezioniAnagraficheCommand { get; private set; }
        public DelegateCommand EseguiCommand { get; private set; }
        public DelegateCommand CheckImpSostCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }


        #region PROPRIETA'

        public bool AbilitaEsegui
        {
            set
            {
                this.abilitaesegui = value;
                this.OnPropertyChanged("AbilitaEsegui");
            }
            get
            {
                return abilitaesegui;
            }
        }

        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public BitmapImage IconaSeleziona
        {
            get
            {
                return this.iconaseleziona;
            }
            set
            {
                this.iconaseleziona = value;
                OnPropertyChanged("IconaSeleziona");
            }
        }

        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }

        public ObservableCollection<Model.Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        public ObservableCollection<Model.SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get { return listaselezionianagrafiche; }
            set
            {
                listaselezionianagrafiche = value;
                OnPropertyChanged("ListaSelezioniAnagrafiche");
            }
        }

        public Studio StudioFiltro
        {
            get { return studiofiltro; }
            set
            {
                studiofiltro = value;
                OnPropertyChanged("StudioFiltro");
            }
        }

        public ChiusureAnnuali.Model.Aziende AziendaFiltro
        {
            get { return aziendafiltro; }
            set
            {
                aziendafiltro = value;
                OnPropertyChanged("AziendaFiltro");
            }
        }

        public bool swDatiAzienda
        {
            get { return swdatiazienda; }
            set
            {
                swdatiazienda = value;
                OnPropertyChanged("swDatiAzienda");
            }
        }

        public bool swDatiRapportoLavoro
        {
            get { return swdatirapportolavoro; }
            set
            {
                swdatirapportolavoro = value;
                OnPropertyChanged("swDatiRapportoLavoro");
            }
        }

        public bool swDatiAnagrafica
        {
            get { return swdatianagrafica; }
            set
            {
                swdatianagrafica = value;
                OnPropertyChanged("swDatiAnagrafica");
            }
        }

        public Model.SelezioniAnagrafiche SelezioniAnagrafica
        {
            get { return selezionaanagrafica; }
            set
            {
                selezionaanagrafica = value;
                OnPropertyChanged("SelezioniAnagrafica");
            }
        }

        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        public string ResocontoForza
        {
            get { return resocontoforza; }
            set
            {
                resocontoforza = value;
                OnPropertyChanged("ResocontoForza");
            }
        }

        public string Messaggio
        {
            get { return messaggio; }
            set
            {
                messaggio = value;
                OnPropertyChanged("Messaggio");
            }
        }

        #endregion

        public ChiusureAnnualiVVM(ChiusureAnnualiProvider provider)
        {
            this.provider = provider;

            // Only the year output is kept; the month is discarded.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            AnnoCorrente = anno;

            IconaSeleziona = Varie.CaricaImmagine("seleziona.png");

            // The provider's collection must be non-null and writable, because the "Tutti" entry
            // is inserted at index 0 before it is selected.
            ListaStudi = this.provider.GetStudio();
            // aggiungo la voce tutti... 
            ListaStudi.Insert(0, new Studio() { Id = null, RagionprineVane = "Tutti" });

            StudioFiltro = ListaStudi[0];

            SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), o => true);
            EseguiCommand = new DelegateCommand(o => EseguiChiusura(), o => true);
            CheckImpSostCommand = new DelegateCommand(o => CheckImpostaSostitutiva(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

            // All three closing sections start enabled.
            swDatiAzienda = true;
            swDatiRapportoLavoro = true;
            swDatiAnagrafica = true;

            Messaggio = string.Empty;
        }

        /// <summary>
        /// Aborts if the lock reports blocked or locked; IsLocked is called once for each
        /// comparison. The lock itself is only taken later, inside bw_DoWork.
        /// </summary>
        private void EseguiChiusura()
        {
            if (Lock.IsLocked("chiusureannuali", (int)TabelleLock.chiusureannuali) == StatoLock.blocked || Lock.IsLocked("chiusureannuali", (int)TabelleLock.chiusureannuali) == StatoLock.locked)
            {
                MessageBox.Show("ATTENDERE! Altra chiusura in corso!");
                return;
            }

            // With YesNo buttons, only an explicit No cancels.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            // Chiusura appends to both reports, so they are cleared here so that each run starts
            // from empty text.
            Resoconto = string.Empty;
            ResocontoForza = string.Empty;

            // A new worker is created for each run; it completes in _bw_RunWorkerCompleted, which
            // it shares with the imposta sostitutiva check.
            System.ComponentModel.BackgroundWorker bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += new System.ComponentModel.DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += _bw_RunWorkerCompleted;
            bw.RunWorkerAsync();
            return;

        }

        /// <summary>
        /// Both workers finish here, so the unlock call and re-enabling run after either one
        /// completes without error. When the work threw, only the exception message is shown, and
        /// the lock and AbilitaEsegui stay as the worker left them.
        /// </summary>
        private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                MessageBox.Show(e.Error.Message);
            }
            else
            {
                MessageBox.Show("Fine operazioni di chiusura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                Lock.UnLockTable("chiusureannuali", (int)TabelleLock.chiusureannuali);
                AbilitaEsegui = true;
            }
        }

        /// <summary>
        /// Runs on the worker thread. It takes the table lock first and disables execution before
        /// Chiusura starts. Any exception thrown in Chiusura reaches the completion handler as
        /// e.Error.
        /// </summary>
        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            Lock.LockTable("chiusureannuali", (int)TabelleLock.chiusureannuali);
            AbilitaEsegui = false;

            Chiusura();
            return;
        }

        /// <summary>
        /// Unlike EseguiChiusura, this does not check the lock before asking for confirmation and
        /// starting the worker.
        /// </summary>
        private void CheckImpostaSostitutiva()
        {
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            Resoconto = string.Empty;
            ResocontoForza = string.Empty;

            System.ComponentModel.BackgroundWorker bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += new System.ComponentModel.DoWorkEventHandler(bw_DoWorkImpSost);
            bw.RunWorkerCompleted += _bw_RunWorkerCompleted;
            bw.RunWorkerAsync();
            return;

        }

        /// <summary>
        /// Worker body for the imposta sostitutiva check. It builds its company list with the same
        /// rules as Chiusura, so the two selection blocks must be kept in step.
        /// </summary>
        private void bw_DoWorkImpSost(object sender, DoWorkEventArgs e)
        {
            List<Model.Aziende> listaaz = new List<Model.Aziende>();

            // se è stato selezionato il filtro azienda .. faccio solo quella
            if (AziendaFiltro != null)
                listaaz.Add(AziendaFiltro);
            else
            {
                // A null ListaAziende makes ToList or the lookups below throw, and that error
                // surfaces in the completion handler.
                if (SelezioniAnagrafica != null)
                {
                    if (SelezioniAnagrafica.swTutte == true)
                        listaaz = ListaAziende.ToList();
                    else
                    {
                        // Ids with no matching company are skipped. A repeated id adds the same
                        // company twice, so it is checked twice.
                        foreach (int idazienda in SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                        {
                            Model.Aziende azi = ListaAziende.FirstOrDefault(z => z.Id == idazienda);
                            if (azi != null)
                                listaaz.Add(azi);
                        }
                    }
                }
                else
                {
                    listaaz = ListaAziende.ToList();
                }
            }


            // The check runs only when at least one closing section is enabled.
            if (swDatiAzienda == true || swDatiRapportoLavoro == true || swDatiAnagrafica == true)
            {
                // Sorting by Codice makes the report list companies in code order, for example 3
                // before 12, whatever order the selection had.
                foreach (Model.Aziende azienda in listaaz.OrderBy(o => o.Codice))
                {
                    // controllo l'imposta sostitutiva dell'azienda
                    Messaggio = string.Empty;
                    // Any non-empty result flags the company. The returned text itself is not
                    // added; only the two fixed lines are written.
                    if (string.IsNullOrEmpty(provider.CheckImpostaSositutiva(azienda.Id, AnnoCorrente, this)) == false)
                    {
                        // The "####" format drops leading zeros, so a Codice of 42 prints as "42",
                        // and a value of 0 prints as an empty string.
                        Resoconto += "Azienda " + azienda.Codice.ToString("####") + " " + azienda.RagionprineVane + Environment.NewLine;
                        Resoconto += "   ATTENZIONE BISOGNA RIPETERE LA CHIUSURA" + Environment.NewLine;
                    }
                }
            }

            Messaggio = string.Empty;
        }


        // esegue i calcoli di chiusura e compone il resoconto
        private void Chiusura()
        {
            // Picks companies in priority order: AziendaFiltro alone, then the selection (all or
            // listed ids), then all of ListaAziende. It closes each company in Codice order and
            // then computes forza for the same list in a second pass.
            Messaggio = string.Empty;
            List<Model.Aziende> listaaz = new List<Model.Aziende>();

            // se è stato selezionato il filtro azienda .. faccio solo quella
            if (AziendaFiltro != null)
                listaaz.Add(AziendaFiltro);
            else
            {
                if (SelezioniAnagrafica != null)
                {
                    if (SelezioniAnagrafica.swTutte == true)
                        listaaz = ListaAziende.ToList();
                    else
                    {
                        // Ids not found in ListaAziende are silently dropped, and a duplicate id
                        // closes the same company twice.
                        foreach (int idazienda in SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                        {
                            Model.Aziende azi = ListaAziende.FirstOrDefault(z => z.Id == idazienda);
                            if (azi != null)
                                listaaz.Add(azi);
                        }
                    }
                }
                else
                {
                    listaaz = ListaAziende.ToList();
                }
            }


            if (swDatiAzienda == true || swDatiRapportoLavoro == true || swDatiAnagrafica == true)
            {
                // The header line is appended before the section results, so each company's text
                // follows its own name.
                foreach (Model.Aziende azienda in listaaz.OrderBy(o => o.Codice))
                {
                    // faccio la chiusura azienda
                    Resoconto += "Azienda " + azienda.Codice.ToString("####") + " " + azienda.RagionprineVane + Environment.NewLine;
                    // Within a company the order is company data, then employment relationships,
                    // then personal data, and each result is appended as returned.
                    if(swDatiAzienda == true)   
                        Resoconto += provider.ChiusuraAzienda(azienda.Id, AnnoCorrente);

                    if (swDatiRapportoLavoro == true)
                        Resoconto += provider.ChiusuraRapporto(azienda.Id, AnnoCorrente, this);

                    if (swDatiAnagrafica == true)
                        Resoconto += provider.ChiusuraAnagrafica(azienda.Id, AnnoCorrente, this);
                    
                    Messaggio = string.Empty;
                }
            }

            // faccio il calcolo forza 
            foreach (Model.Aziende azienda in listaaz.OrderBy(o => o.Codice))
            {
                // This second pass runs even when all three sections are off, and only non-empty
                // results are appended to ResocontoForza.
                string forza = provider.CalcolaForza(azienda.Id, AnnoCorrente);
                if (string.IsNullOrEmpty(forza) == false)
                    ResocontoForza += forza;
            }
            Messaggio = string.Empty;

        }

        /// <summary>
        /// Turns the loaded companies into AnagraficaSelezione items and swaps the current screen
        /// for the selection screen in the same parent Grid. A null ListaAziende makes the foreach
        /// throw.
        /// </summary>
        private void SelezioniAnagrafiche()
        {
            ObservableCollection<AnagraficaSelezione> listanag = new ObservableCollection<AnagraficaSelezione>();

            // trasforma l'observable collection di aziende in anagrafica selezione
            foreach (Model.Aziende azienda in ListaAziende)
                listanag.Add(new AnagraficaSelezione() { Id = azienda.Id, Codice = azienda.Codice, RagionprineVane = azienda.RagionprineVane });


            // The control on top of the stack is the one on display. Its Parent must be a Grid,
            // otherwise grid is null and the Remove call below throws.
            UserControl ucc = ListaUC.Peek();
            UCSelezioniAnagrafiche selanag = new UCSelezioniAnagrafiche(listanag, ListaUC);
            // The new screen receives the same stack and is pushed before the swap, so the stack's
            // top matches what is on display.
            ListaUC.Push(selanag);
            Grid grid = ucc.Parent as Grid;
            grid.Children.Remove(ucc);
            grid.Children.Add(selanag);


        }

        /// <summary>
        /// Called from the user control's Loaded handler, and replaces the list each time.
        /// </summary>
        public void CaricaSelezioniAnagrafiche()
        {
            ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }

        public void Chiudi()
        {
            // Closes the page by the name "ChiusureAnnuali".
            InfoGlobali.ChiudiPagina("ChiusureAnnuali");
        }

        /// <summary>
        /// Called on every studio combo change. A null StudioFiltro clears the list, while the
        /// "Tutti" entry passes a null Id to the provider. AziendaFiltro and SelezioniAnagrafica
        /// are not reset here.
        /// </summary>
        public void CaricaAziende()
        {
            if (StudioFiltro == null)
                ListaAziende = null;
            else
                ListaAziende = provider.CaricaAziende(StudioFiltro.Id);
        }

    }
}
