/*
 * Builds and edits a tree of cost and revenue budget rows for the current company, computes
 * monthly actuals from ledger movements, and exports an Excel budget-versus-actual report. Budget
 * rows form one flat list linked by IdParent, and only leaf rows (rows with no children) may own
 * linked sub-accounts and entered yearly values. Every change goes through the provider and is
 * followed by CaricaTabellaBudget, which reloads the list, splits annual budgets into months,
 * computes actuals and rolls leaf values up into every ancestor. The edit methods switch the sw
 * flags and read or replace BudgetCorrente, BudgetSottoconto and BudgetValori, so a row must be
 * selected before its sub-accounts or values are edited. StampaBudget works on the loaded list in
 * memory, writes rows through the shared Rigo counter, and reloads the list at the end to undo the
 * changes it made for printing.
 */
using System;
using System.Windows;
using System.Linq;
using System.Collections.ObjectModel;
using Controlli;
using LibreriaContabilita.Model;
using Libreria;
using System.Collections.Generic;
using Libreria.GestioneTabelle;
using Main;
using System.IO;
using System.Reflection;
using Microsoft.Office.Interop.Excel;
using GestioneAnagrafica.DataAccess;
using BudgetContabilita.Model;
using System.Windows.Controls;
using BudgetContabilita.DataAccess;
using TreeView = Controlli.TreeView;
using UserControl = System.Windows.Controls.UserControl;


namespace BudgetContabilita.VVModel
{
    public class BudgetContabilitaVVM : ZENRELORModel
    {
        /// <summary>
        /// Every read and write of budget rows, linked sub-accounts, yearly value rows and ledger
        /// movements goes through this provider; it is set once in the constructor.
        /// </summary>
        BudgetContabilitaProvider provider;

        #region Property

        /// <summary>
        /// Page stack passed to InfoPage.CambiaPage when the panel buttons switch between the table
        /// page and the print page.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public PannelloBottoni Pannello { get; set; }
        
        #region dati aziende
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        #endregion

        #region Pagina pag budget
        public UCBudgetContabilitaStampa UCBGS;
        ObservableCollection<Budgetcontab> listatabellabudget;
        /// <summary>
        /// Flat list of every budget row; the hierarchy exists only through IdParent. The list is
        /// replaced as a whole on each reload, so any row reference taken from the old list no
        /// longer belongs to it, which is why the update methods look BudgetCorrente up again by Id
        /// afterwards.
        /// </summary>
        public ObservableCollection<Budgetcontab> ListaTabellaBudget
        {
            get { return listatabellabudget; }
            set
            {
                listatabellabudget = value;
                OnPropertyChanged("ListaTabellaBudget");
            }
        }

        /// <summary>
        /// Rebuilt by CaricaTreeView with the same rows shown in the tree; children are added
        /// before their parent, so the order is post-order, not the top-down tree order.
        /// </summary>
        public ObservableCollection<Budgetcontab> ListaTabCorrente { get; set; }
        /// <summary>
        /// Table page. Several edit methods call Focus on its controls, and CaricaTabellaBudget
        /// rebuilds its tree only when this is non-null, so it must be assigned before those
        /// methods run.
        /// </summary>
        public UCBudgetContabilitaTabella UCBGT;

        Budgetcontab budgetcontab;
        public Budgetcontab BudgetCorrente
        {
            get { return budgetcontab; }
            set
            {
                budgetcontab = value;
                OnPropertyChanged("BudgetCorrente");
            }
        }

        /// <summary>
        /// This flag and the other sw flags below are switched together by the edit methods to
        /// choose which section of the table page is in edit mode; each setter raises change
        /// notification so bound controls follow.
        /// </summary>
        bool swbudget;
        public bool swBudget
        {
            get { return swbudget; }
            set
            {
                swbudget = value;
                OnPropertyChanged("swBudget");
            }
        }

        bool swtabcontrol;
        public bool swTabControl
        {
            get { return swtabcontrol; }
            set
            {
                swtabcontrol = value;
                OnPropertyChanged("swTabControl");
            }
        }

        #endregion

        #region Pagina sottoconti
        Budgetcontabconti budgetsottoconto;
        public Budgetcontabconti BudgetSottoconto
        {
            get { return budgetsottoconto; }
            set
            {
                budgetsottoconto = value;
                OnPropertyChanged("BudgetSottoconto");
            }
        }

        Pianoconti sottoconto;
        public Pianoconti Sottoconto
        {
            get { return sottoconto; }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        ObservableCollection<Pianoconti> listasottoconti;
        public ObservableCollection<Pianoconti> ListaSottoconti
        {
            get { return listasottoconti; }
            set
            {
                listasottoconti = value;
                OnPropertyChanged("ListaSottoconti");
            }
        }

        bool swsottoconti;
        public bool swSottoconti
        {
            get { return swsottoconti; }
            set
            {
                swsottoconti = value;
                OnPropertyChanged("swSottoconti");
            }
        }

        /// <summary>
        /// Yearly values row being edited; AggiornaValori, CancellaValori, clcConsuntivo and
        /// ValoriAnnoPrecedente all act on this instance.
        /// </summary>
        Budgetcontabvalori budgetvalori;
        public Budgetcontabvalori BudgetValori
        {
            get { return budgetvalori; }
            set
            {
                budgetvalori = value;
                OnPropertyChanged("BudgetValori");
            }
        }

        bool swvalori;
        public bool swValori
        {
            get { return swvalori; }
            set
            {
                swvalori = value;
                OnPropertyChanged("swValori");
            }
        }

        bool swvalorimensili;
        /// <summary>
        /// ctrBudgetAnnuo sets this to false when an annual amount fills the months itself, and to
        /// true when the months must be typed by hand.
        /// </summary>
        public bool swValoriMensili
        {
            get { return swvalorimensili; }
            set
            {
                swvalorimensili = value;
                OnPropertyChanged("swValoriMensili");
            }
        }


        #endregion

        #region Pagina Stampa

        /// <summary>
        /// Only "A" is offered in ListaTipoStampa, and only "A" makes StampaBudget write any rows
        /// or totals.
        /// </summary>
        string tipostampa;
        public string TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        int eserciziostampa;
        public int EsercizioStampa
        {
            get { return eserciziostampa; }
            set
            {
                eserciziostampa = value;
                OnPropertyChanged("EsercizioStampa");
            }
        }

        /// <summary>
        /// Last month printed, 1 to 12; StampaBudget clears later months before writing, and every
        /// month loop in the export stops here.
        /// </summary>
        int mesestampa;
        public int MeseStampa
        {
            get { return mesestampa; }
            set
            {
                mesestampa = value;
                OnPropertyChanged("MeseStampa");
            }
        }

        #endregion

        #region Varie

        /// <summary>
        /// Current Excel row shared by StampaBudget and its helpers. Each helper reads it and moves
        /// it forward, so the helpers must be called in sheet order.
        /// </summary>
        public int Rigo { get; set; }

        #endregion
        #region Liste
        public ObservableCollection<Tabelle> ListaTipoBudget { get; set; }
        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }
        #endregion

        #region Liste

        public ObservableCollection<Pianoconti> ListaStrutture { get; set; }

        #endregion

        #region Report

        /// <summary>
        /// Flat, indented copy of the tree built by GetElenco as the data source of the table
        /// report.
        /// </summary>
        public ObservableCollection<Budgetcontab> ElencoBudget { get; set; }

        #endregion

        #endregion

        /// <summary>
        /// Loads the company and its account structures, then the budget data, and sets the print
        /// defaults to analytic type, current year and month 12.
        /// </summary>
        public BudgetContabilitaVVM(BudgetContabilitaProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            ListaStrutture = provider.GetStrutture();

            // Runs before UCBGT is assigned, so only the data and sums are loaded here and the
            // tree is skipped by the null check.
            CaricaTabellaBudget();

            #region Tabelle
            ListaTipoBudget = new ObservableCollection<Tabelle>();
            // Type codes used across the class: "R" makes Calcolosaldi reverse the sign of
            // movements, and the print totals look for the first root row of type "C" and of type
            // "R".
            ListaTipoBudget.Add(new Tabelle { Codice = "C", Descrizione = "Costi" });
            ListaTipoBudget.Add(new Tabelle { Codice = "R", Descrizione = "Ricavi" });

            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle { Codice = "A", Descrizione = "Analitica" });
            TipoStampa = "A";
            EsercizioStampa = AziendaCorrente.EsercizioCorrente.Value;
            MeseStampa = 12;

            #endregion


        }

        /// <summary>
        /// Starts a new header row: only the header section is editable, and the empty sub-account
        /// and value lists keep later code that walks them from failing on null. Tipo defaults to
        /// costs.
        /// </summary>
        internal void NuovoBudget()
        {
            swBudget = true;
            swTabControl = false;
            swSottoconti = false;
            swValori = false;
            swValoriMensili = false;
            BudgetCorrente = new Budgetcontab();
            BudgetCorrente.ListaSottoconti = new ObservableCollection<Budgetcontabconti>();
            BudgetCorrente.ListaValori = new ObservableCollection<Budgetcontabvalori>();
            BudgetCorrente.Tipo = "C";
            UCBGT.cbxTipo.Focus();

        }
        /// <summary>
        /// Edits the already selected BudgetCorrente in place; nothing is saved until
        /// AggiornaBudget runs.
        /// </summary>
        internal void ModificaBudget()
        {
            swBudget = true;
            swTabControl = true;
            swSottoconti = false;
            swValori = false;
            swValoriMensili = false;
            UCBGT.cbxTipo.Focus();
        }

        /// <summary>
        /// Id 0 marks a row that was never saved, so there is nothing to delete. The confirmation
        /// dialog defaults to No.
        /// </summary>
        internal void CancellaBudget()
        {
            if (BudgetCorrente == null || BudgetCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione della voce?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaBudget(BudgetCorrente);
            CaricaTabellaBudget();
            swBudget = false;
            swTabControl = false;
            swSottoconti = false;
            swValori = false;
            swValoriMensili = false;
            BudgetCorrente = new Budgetcontab();
        }

        /// <summary>
        /// A header without a description is not saved. After saving, the list is reloaded so the
        /// tree and the sums show the change, and a new empty row replaces the selection.
        /// </summary>
        internal void AggiornaBudget()
        {
            if (string.IsNullOrEmpty(BudgetCorrente.Descrizione)) return;

            provider.AggiornaBudget(BudgetCorrente);
            CaricaTabellaBudget();

            swBudget = false;
            swTabControl = true;
            swSottoconti = false;
            swValori = false;
            swValoriMensili = false;
            BudgetCorrente = new Budgetcontab();
        }

        /// <summary>
        /// Flattens the tree on the table page into ElencoBudget and shows it with the report
        /// definition file named here.
        /// </summary>
        internal void StampaTabella()
        {
            GetElenco(UCBGT.treeTab);
            ElsatixRepo repo = new ElsatixRepo("BudgetContabilita", ElencoBudget, "BudgetContabilita.rdlc");
            repo.ShowDialog();
        }

        /// <summary>
        /// Root nodes are added with their header unchanged; treelenco then adds each subtree under
        /// it in tree order. Headers carry the padding to 100 characters set by CaricaTreeView.
        /// </summary>
        internal void GetElenco(TreeView treeView1)
        {
            ElencoBudget = new ObservableCollection<Budgetcontab>();
            foreach (TreeViewItem item1 in treeView1.Items)
            {
                string spazi="";
                Budgetcontab func = new Budgetcontab();
                func.Descrizione = item1.Header.ToString();
                ElencoBudget.Add(func);
                treelenco(item1,spazi);
            }
        }

        /// <summary>
        /// Prefix grows by three spaces per level: children of a root get " - ", their children "
        /// - ", and so on, so the report shows depth as indentation. The new prefix is passed down,
        /// so siblings share the same one.
        /// </summary>
        private void treelenco(TreeViewItem treeitem,string spazi)
        {
            if (spazi == "")
                spazi = " - ";
            else
                spazi = "   " + spazi;
            foreach (TreeViewItem item1 in treeitem.Items)
            {
                Budgetcontab item = new Budgetcontab();
                item.Descrizione = spazi + item1.Header.ToString();
                ElencoBudget.Add(item);
                treelenco(item1,spazi);
            }
        }

        /// <summary>
        /// Reloads every budget row from the provider, then fills each row's sub-accounts and
        /// yearly values and computes monthly figures in memory. Nothing computed here is saved.
        /// </summary>
        internal void CaricaTabellaBudget()
        {
            ListaTabellaBudget = provider.LeggiTabellaBudget();

            // The tree is built before the sub-lists are loaded; the node Tags point to the same
            // row objects, so they see the lists filled just below.
            if (UCBGT != null) CaricaTreeView(UCBGT.treeTab);

            #region Saldi
            foreach (Budgetcontab item in ListaTabellaBudget)
            {
                item.ListaSottoconti = provider.LeggiBudgetSottoconti(item.Id);
                item.ListaValori = provider.LeggiBudgetValori(item.Id);
                // Only rows with linked sub-accounts compute figures; their results reach the
                // upper levels through SommaLivelli, not through the parents' own sub-accounts.
                if (item.ListaSottoconti.Count() != 0)
                {
                    foreach (Budgetcontabvalori itemv in item.ListaValori)
                    {
                        // False means no focus or flag change: only the annual budget, if present,
                        // is spread over the months of this row.
                        ctrBudgetAnnuo(false,itemv);
                        // Actuals for the same year as the values row, read from the movements of
                        // the linked sub-accounts.
                        Calcolosaldi(item.ListaSottoconti, itemv, itemv.Esercizio, "C", item.Tipo);
                        // Adds this leaf row's months into the matching year row of each ancestor.
                        SommaLivelli(item, itemv);
                    }
                }
            }


            #endregion


        }

        /// <summary>
        /// Walks up from item to the root. At each parent it finds or adds the row for the same
        /// year and adds the twelve budget and twelve actual months of itemv into it. The recursive
        /// call passes the original leaf values, not the parent's total, so each ancestor receives
        /// every leaf value once: a leaf month of 100 under a parent under a root adds 100 to the
        /// parent and 100 to the root.
        /// </summary>
        private void SommaLivelli(Budgetcontab item, Budgetcontabvalori itemv)
        {
            if (itemv != null)
            {
                foreach (Budgetcontab livello in ListaTabellaBudget.Where(x => x.Id == item.IdParent))
                {
                    if (livello.ListaValori != null)
                    {
                        Budgetcontabvalori valori = livello.ListaValori.FirstOrDefault(x => x.Esercizio == itemv.Esercizio);
                        // A parent with no row for this year gets one added in memory only; it is
                        // not saved here.
                        if (valori == null)
                        {
                            valori = new Budgetcontabvalori();
                            valori.IdAzienda = itemv.IdAzienda;
                            valori.Esercizio = itemv.Esercizio;
                            valori.IdBudgetContab = livello.Id;
                            livello.ListaValori.Add(valori);
                        }
                        valori.Consuntivo01 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo01, itemv.Consuntivo01);
                        valori.Consuntivo02 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo02, itemv.Consuntivo02);
                        valori.Consuntivo03 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo03, itemv.Consuntivo03);
                        valori.Consuntivo04 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo04, itemv.Consuntivo04);
                        valori.Consuntivo05 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo05, itemv.Consuntivo05);
                        valori.Consuntivo06 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo06, itemv.Consuntivo06);
                        valori.Consuntivo07 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo07, itemv.Consuntivo07);
                        valori.Consuntivo08 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo08, itemv.Consuntivo08);
                        valori.Consuntivo09 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo09, itemv.Consuntivo09);
                        valori.Consuntivo10 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo10, itemv.Consuntivo10);
                        valori.Consuntivo11 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo11, itemv.Consuntivo11);
                        valori.Consuntivo12 = FunzioniNumeriche.AggiungiValore(valori.Consuntivo12, itemv.Consuntivo12);

                        valori.Budget01 = FunzioniNumeriche.AggiungiValore(valori.Budget01, itemv.Budget01);
                        valori.Budget02 = FunzioniNumeriche.AggiungiValore(valori.Budget02, itemv.Budget02);
                        valori.Budget03 = FunzioniNumeriche.AggiungiValore(valori.Budget03, itemv.Budget03);
                        valori.Budget04 = FunzioniNumeriche.AggiungiValore(valori.Budget04, itemv.Budget04);
                        valori.Budget05 = FunzioniNumeriche.AggiungiValore(valori.Budget05, itemv.Budget05);
                        valori.Budget06 = FunzioniNumeriche.AggiungiValore(valori.Budget06, itemv.Budget06);
                        valori.Budget07 = FunzioniNumeriche.AggiungiValore(valori.Budget07, itemv.Budget07);
                        valori.Budget08 = FunzioniNumeriche.AggiungiValore(valori.Budget08, itemv.Budget08);
                        valori.Budget09 = FunzioniNumeriche.AggiungiValore(valori.Budget09, itemv.Budget09);
                        valori.Budget10 = FunzioniNumeriche.AggiungiValore(valori.Budget10, itemv.Budget10);
                        valori.Budget11 = FunzioniNumeriche.AggiungiValore(valori.Budget11, itemv.Budget11);
                        valori.Budget12 = FunzioniNumeriche.AggiungiValore(valori.Budget12, itemv.Budget12);

                        SommaLivelli(livello, itemv);

                    }
                }
            }
        }

        /// <summary>
        /// Asks for the target year and a reload percentage, then for each row with sub-accounts
        /// fills the monthly budget of that year from the previous year's movements, scaled by the
        /// percentage, and saves it.
        /// </summary>
        internal void CalcoloBudget()
        {
            int percentuale = 100;
            var ritorno = new InputBox("Anno calcolo", TipoTexbox.Integer,4);
            ritorno.ValoreIntero = AziendaCorrente.EsercizioCorrente.Value;
            // Cancelling the dialog or entering year 0 stops before anything changes.
            ritorno.ShowDialog(); if (ritorno.DialogResult == false || ritorno.ValoreIntero == 0) return;
            InputBox write = new InputBox("Ricarica budget AP", TipoTexbox.Decimale, 2, 2);
            write.ShowDialog(); if (write.DialogResult == false) return;

            if (MessageBox.Show("Confermi il calcolo del budget da anno precedente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No) return;

            int anno = ritorno.ValoreIntero;
            decimal? ricarica = write.ValoreDecimale;
            decimal? fattore = null;
            // The percentage becomes a multiplier, for example 5 gives (5 + 100) / 100 = 1.05.
            // When the percentage is empty or zero, fattore stays null and the scaling below is
            // skipped.
            if (!ricarica.IsNullOrZero()) fattore = ((ricarica + percentuale) / percentuale);
            foreach (Budgetcontab item in ListaTabellaBudget)
            {
                if (item.ListaSottoconti != null && item.ListaSottoconti.Count() != 0)
                {
                    Budgetcontabvalori valori = item.ListaValori.FirstOrDefault(x => x.Esercizio == anno);
                    // A missing row is created but not added to ListaValori; after saving, the
                    // reload at the end brings it in from the provider.
                    if (valori == null)
                    {
                        valori = new Budgetcontabvalori();
                        valori.IdAzienda = (short)AziendaCorrente.Id;
                        valori.Esercizio = anno;
                        valori.IdBudgetContab = item.Id;
                    }
                    // Type "B" writes the previous year's monthly balances into Budget01 to
                    // Budget12 and clears the annual Budget amount.
                    Calcolosaldi(item.ListaSottoconti, valori, valori.Esercizio-1, "B",item.Tipo);

                    if (!ricarica.IsNullOrZero())
                    {
                        // Each non-empty month is scaled and rounded to whole units, for example
                        // 1000 × 1.05 = 1050; empty months stay empty.
                        if (!valori.Budget01.IsNullOrZero()) { valori.Budget01 = FunzioniNumeriche.Arrotonda((valori.Budget01 * fattore).Value, 0); }
                        if (!valori.Budget02.IsNullOrZero()) { valori.Budget02 = FunzioniNumeriche.Arrotonda((valori.Budget02 * fattore).Value, 0); }
                        if (!valori.Budget03.IsNullOrZero()) { valori.Budget03 = FunzioniNumeriche.Arrotonda((valori.Budget03 * fattore).Value, 0); }
                        if (!valori.Budget04.IsNullOrZero()) { valori.Budget04 = FunzioniNumeriche.Arrotonda((valori.Budget04 * fattore).Value, 0); }
                        if (!valori.Budget05.IsNullOrZero()) { valori.Budget05 = FunzioniNumeriche.Arrotonda((valori.Budget05 * fattore).Value, 0); }
                        if (!valori.Budget06.IsNullOrZero()) { valori.Budget06 = FunzioniNumeriche.Arrotonda((valori.Budget06 * fattore).Value, 0); }
                        if (!valori.Budget07.IsNullOrZero()) { valori.Budget07 = FunzioniNumeriche.Arrotonda((valori.Budget07 * fattore).Value, 0); }
                        if (!valori.Budget08.IsNullOrZero()) { valori.Budget08 = FunzioniNumeriche.Arrotonda((valori.Budget08 * fattore).Value, 0); }
                        if (!valori.Budget09.IsNullOrZero()) { valori.Budget09 = FunzioniNumeriche.Arrotonda((valori.Budget09 * fattore).Value, 0); }
                        if (!valori.Budget10.IsNullOrZero()) { valori.Budget10 = FunzioniNumeriche.Arrotonda((valori.Budget10 * fattore).Value, 0); }
                        if (!valori.Budget11.IsNullOrZero()) { valori.Budget11 = FunzioniNumeriche.Arrotonda((valori.Budget11 * fattore).Value, 0); }
                        if (!valori.Budget12.IsNullOrZero()) { valori.Budget12 = FunzioniNumeriche.Arrotonda((valori.Budget12 * fattore).Value, 0); }
                    }
                        provider.AggiornaBudgetvalori(valori);
                }
            }
            CaricaTabellaBudget();
            MessageBox.Show("Fine calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        /// <summary>
        /// Asks for a year and clears the twelve monthly budget fields of that year for every row
        /// with sub-accounts, saving each row; a year of 0 or a cancelled dialog stops before
        /// anything changes.
        /// </summary>
        internal void AzzeraBudget()
        {
            var ritorno = new InputBox("Anno azzeramento", TipoTexbox.Integer,4);
            ritorno.ValoreIntero = AziendaCorrente.EsercizioCorrente.Value;
            ritorno.ShowDialog();
            if (ritorno.DialogResult == false || ritorno.ValoreIntero == 0) return;

            int anno = ritorno.ValoreIntero;

            foreach (Budgetcontab item in ListaTabellaBudget)
            {
                if (item.ListaSottoconti != null && item.ListaSottoconti.Count() != 0)
                {
                    Budgetcontabvalori valori = item.ListaValori.FirstOrDefault(x => x.Esercizio == anno);
                    if (valori == null)
                    {
                        valori = new Budgetcontabvalori();
                        valori.IdAzienda = (short)AziendaCorrente.Id;
                        valori.Esercizio = anno;
                        valori.IdBudgetContab = item.Id;
                    }

                    valori.Budget01 = null;
                    valori.Budget02 = null;
                    valori.Budget03 = null;
                    valori.Budget04 = null;
                    valori.Budget05 = null;
                    valori.Budget06 = null;
                    valori.Budget07 = null;
                    valori.Budget08 = null;
                    valori.Budget09 = null;
                    valori.Budget10 = null;
                    valori.Budget11 = null;
                    valori.Budget12 = null;

                    provider.AggiornaBudgetvalori(valori);
                }
            }
            CaricaTabellaBudget();
            MessageBox.Show("Fine azzeramento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }


        /// <summary>
        /// Opens a new sub-account link for the selected saved row.
        /// </summary>
        internal void NuovoSottoconto()
        {
            if (BudgetCorrente == null || BudgetCorrente.Id == 0)
                return;
            // A row that has children is a total level, so sub-accounts may be linked only to rows
            // without children.
            if (ListaTabellaBudget.FirstOrDefault(x => x.IdParent == BudgetCorrente.Id) != null)
            {
                MessageBox.Show("Inserire i sottoconti solo su livelli inferiori", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            BudgetSottoconto = new Budgetcontabconti();
            BudgetSottoconto.IdBudgetContab = BudgetCorrente.Id;
            Sottoconto = new Pianoconti();
            swSottoconti = true;
            UCBGT.cmbstruttura.Focus();

        }

        /// <summary>
        /// Saves the link only when both a structure and a sub-account are chosen; the dialog then
        /// closes and the edit objects are reset.
        /// </summary>
        internal void AggiornaSottoconto()
        {
            if (BudgetSottoconto == null || BudgetSottoconto.IdPianoConti == 0 || Sottoconto == null || Sottoconto.Id == 0)
                return;

            // The reference that is stored is the sub-account's IdSchedeContabili, and not bridator
            // Pianoconti Id; GetListaEC is later queried with this value.
            BudgetSottoconto.IdSottoconto = Sottoconto.IdSchedeContabili.Value;
            provider.AggiornaBudgetSottoconto(BudgetSottoconto);
            CaricaTabellaBudget();

            // Looks the row up again by Id because the reload replaced the list; First throws if
            // the row is no longer returned by the provider.
            BudgetCorrente = ListaTabellaBudget.First(x => x.Id == BudgetCorrente.Id);
            swSottoconti = false;
            BudgetSottoconto = new Budgetcontabconti();
            Sottoconto = new Pianoconti();
            
        }

        /// <summary>
        /// Loads the sub-accounts of the stored structure so the selection box can show the saved
        /// choice, then switches the sub-account section to edit mode.
        /// </summary>
        internal void ModificaSottoconto(Budgetcontabconti selectedItem)
        {
            if (selectedItem == null) return;
            #region Caricamento struttura e sottoconto

            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(selectedItem.IdPianoConti, null, "S", null);

            // The row is taken from BudgetCorrente rather than using selectedItem directly, so
            // edits apply to the instance held in the current list.
            BudgetSottoconto = BudgetCorrente.ListaSottoconti.First(x => x.Id == selectedItem.Id);
            // The match is on IdSchedeContabili, the value AggiornaSottoconto stores in
            // IdSottoconto; if no sub-account matches, Sottoconto stays null and
            // AggiornaSottoconto will refuse to save.
            Sottoconto = ListaSottoconti.FirstOrDefault(x => x.IdSchedeContabili == BudgetSottoconto.IdSottoconto);


            #endregion

            swSottoconti = true;
            UCBGT.cmbsottoconto.Focus();

        }

        /// <summary>
        /// Only a saved link (Id not 0) can be deleted, after a confirmation that defaults to No;
        /// the selected row is then looked up again in the reloaded list.
        /// </summary>
        internal void CancellaSottoconto()
        {
            if (BudgetSottoconto == null || BudgetSottoconto.Id == 0)
                return;

            if (MessageBox.Show("Confermi la cancellazione della voce?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaBudgetSottoconto(BudgetSottoconto);
            CaricaTabellaBudget();

            BudgetCorrente = ListaTabellaBudget.First(x => x.Id == BudgetCorrente.Id);
            swSottoconti = false ;
            BudgetSottoconto = new Budgetcontabconti();
            Sottoconto = new Pianoconti();

        }

        /// <summary>
        /// Opens a new yearly values row for the selected saved row; as with sub-accounts, only
        /// rows without children accept values.
        /// </summary>
        internal void NuovoValori()
        {
            if (BudgetCorrente == null || BudgetCorrente.Id == 0)
                return;
            if (ListaTabellaBudget.FirstOrDefault(x => x.IdParent == BudgetCorrente.Id) != null)
            {
                MessageBox.Show("Inserire i valori di budget solo su livelli inferiori", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            BudgetValori = new Budgetcontabvalori();
            BudgetValori.IdAzienda = (short)AziendaCorrente.Id;
            BudgetValori.IdBudgetContab = BudgetCorrente.Id;

            // The current year is proposed only when no row exists yet for this company and year;
            // otherwise Esercizio stays 0 and AggiornaValori refuses to save until a year is
            // entered.
            if (BudgetCorrente.ListaValori.FirstOrDefault(x => x.IdAzienda == AziendaCorrente.Id && x.Esercizio == AziendaCorrente.EsercizioCorrente) == null)
                BudgetValori.Esercizio = AziendaCorrente.EsercizioCorrente.Value;

            swValori = true;
            swValoriMensili = true;
            UCBGT.txtEsercizio.Focus();

        }

        /// <summary>
        /// Saves only in edit mode and with a year set; a second row for the same year is refused,
        /// with the row's own Id excluded so editing an existing year passes the check.
        /// </summary>
        internal void AggiornaValori()
        {
            if (!swValori) return;
            if (BudgetValori.Esercizio == 0) return;

            if (BudgetCorrente.ListaValori.FirstOrDefault(x => x.Esercizio == BudgetValori.Esercizio && x.Id != BudgetValori.Id) != null)
            {
                MessageBox.Show("Esercizio già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }


            // With an annual amount entered, the months are saved empty; on every reload
            // ctrBudgetAnnuo spreads the annual amount over them again.
            if (!BudgetValori.Budget.IsNullOrZero())
            {
                BudgetValori.Budget01 = null;
                BudgetValori.Budget02 = null;
                BudgetValori.Budget03 = null;
                BudgetValori.Budget04 = null;
                BudgetValori.Budget05 = null;
                BudgetValori.Budget06 = null;
                BudgetValori.Budget07 = null;
                BudgetValori.Budget08 = null;
                BudgetValori.Budget09 = null;
                BudgetValori.Budget10 = null;
                BudgetValori.Budget11 = null;
                BudgetValori.Budget12 = null;
            }
            provider.AggiornaBudgetvalori(BudgetValori);
            CaricaTabellaBudget();

            BudgetCorrente = ListaTabellaBudget.First(x => x.Id == BudgetCorrente.Id);
            swValori = false;
            swValoriMensili = false;
            BudgetValori = new Budgetcontabvalori();

        }

        /// <summary>
        /// Parent rows hold sums computed by SommaLivelli, so their values are shown read-only;
        /// only rows without children open in edit mode.
        /// </summary>
        internal void ModificaValori(Budgetcontabvalori selectedItem)
        {
            // First throws if the selected row is not in BudgetCorrente's list.
            BudgetValori = BudgetCorrente.ListaValori.First(x => x.Id == selectedItem.Id);
            if (ListaTabellaBudget.FirstOrDefault(x => x.IdParent == BudgetValori.IdBudgetContab) != null)
            {
                swValori = false;
                swValoriMensili = false;
            }
            else
            {
                swValori = true;
                swValoriMensili = true;
                UCBGT.txtEsercizio.Focus();
            }

        }

        /// <summary>
        /// Deletes only a saved row, only while the values section is in edit mode, and only after
        /// a confirmation that defaults to No.
        /// </summary>
        internal void CancellaValori()
        {
            if (BudgetValori == null || BudgetValori.Id == 0)
                return;

            if (swValori == false) return;
            if (MessageBox.Show("Confermi la cancellazione della voce?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaBudgetValori(BudgetValori);
            CaricaTabellaBudget();

            BudgetCorrente = ListaTabellaBudget.First(x => x.Id == BudgetCorrente.Id);
            swSottoconti = false;
            BudgetValori = new Budgetcontabvalori();
        }
        /// <summary>
        /// Spreads an annual budget over twelve months. Eleven months get the annual amount divided
        /// by 12 and rounded to 2 decimals, and December takes the remainder. When swfocus is true
        /// it also locks or unlocks the monthly fields and may move focus, which is the mode used
        /// while the user types the values.
        /// </summary>
        internal void ctrBudgetAnnuo(bool swfocus, Budgetcontabvalori valori)
        {
            int piede = 12;
            if (!valori.Budget.IsNullOrZero())
            {
                if (swfocus) swValoriMensili = false;
                decimal divisore = (valori.Budget / piede).Value;

                #region Arrotondamento

                    decimal importo = FunzioniNumeriche.Arrotonda(divisore, 2);
                    valori.Budget01= importo;
                    valori.Budget02 = importo;
                    valori.Budget03 = importo;
                    valori.Budget04 = importo;
                    valori.Budget05 = importo;
                    valori.Budget06 = importo;
                    valori.Budget07 = importo;
                    valori.Budget08 = importo;
                    valori.Budget09 = importo;
                    valori.Budget10 = importo;
                    valori.Budget11 = importo;
                    // December is cleared first so that BudgetTotale, read on the next line,
                    // counts only the eleven filled months.
                    valori.Budget12 = null;

                // With BudgetTotale as the sum of the monthly fields, an annual 1000 gives 83.33
                // for the first eleven months, 1000 − 916.63 = 83.37 for December, so the months
                // add up to the annual amount exactly.
                valori.Budget12 = valori.Budget - valori.BudgetTotale;


                #endregion
            }
            else
            {
                // Without an annual amount the months are entered by hand, so they are unlocked
                // and focus goes to January.
                if(swfocus)
                {
                    swValoriMensili = true;
                    UCBGT.txtValoreGennaio.Focus();
                }
            }
        }
        /// <summary>
        /// Rebuilds the tree from the flat list: roots have no IdParent, children are attached
        /// recursively by treenodi, and siblings are ordered by Id. Every node starts expanded and
        /// keeps its row in Tag.
        /// </summary>
        public void CaricaTreeView(TreeView TreeTab)
        {
            TreeTab.Items.Clear();
            ListaTabCorrente = new ObservableCollection<Budgetcontab>();
            var albero = ListaTabellaBudget.Where(x => x.IdParent == null).OrderBy(o => o.Id);
            foreach (Budgetcontab item in albero)
            {
                // A root with Id 0 is skipped, so an unsaved row never appears as a tree node.
                if (item.Id == 0) { continue; }
                TreeViewItem treenode = new TreeViewItem();
                treenode.Name = "Tree" + item.Id.ToString();
                // Headers are padded to 100 characters with trailing spaces, and GetElenco copies
                // this padded text into the report.
                treenode.Header = FunzioniStringhe.PadRight(item.Descrizione, 100, ' ');
                treenode.IsExpanded = true;
                treenode.Tag = item;
                treenodi(treenode, item.Id);
                TreeTab.Items.Add(treenode);
                ListaTabCorrente.Add(item);

            }
        }
        /// <summary>
        /// Adds the children of idparent under li, ordered by Id, recursing through each child
        /// before adding it to ListaTabCorrente.
        /// </summary>
        private void treenodi(TreeViewItem li, int idparent)
        {
            var albero = ListaTabellaBudget.Where(x => x.IdParent == idparent).OrderBy(o => o.Id);
            foreach (Budgetcontab item in albero)
            {
                TreeViewItem treenode = new TreeViewItem();
                treenode.Name = "Tree" + item.Id.ToString();
                treenode.Header = FunzioniStringhe.PadRight(item.Descrizione, 100, ' ');
                treenode.IsExpanded = true;
                treenode.Tag = item;
                treenodi(treenode, item.Id);
                li.Items.Add(treenode);
                ListaTabCorrente.Add(item);
            }
        }



        /// <summary>
        /// Recomputes the actuals of the values row being edited for its own year, using the
        /// current row's sub-accounts and type.
        /// </summary>
        internal void clcConsuntivo()
        {
            Calcolosaldi(BudgetCorrente.ListaSottoconti, BudgetValori, BudgetValori.Esercizio, "C", BudgetCorrente.Tipo);
        }

        /// <summary>
        /// Fills the edited row's monthly budget with the balances of the previous year and clears
        /// its annual amount; it needs a selected saved row and a year.
        /// </summary>
        internal void ValoriAnnoPrecedente()
        {
            if (BudgetCorrente == null || BudgetCorrente.Id == 0)
                return;

            if (BudgetValori == null || BudgetValori.Esercizio== 0)
                return;
            
            Calcolosaldi(BudgetCorrente.ListaSottoconti, BudgetValori, BudgetValori.Esercizio - 1,"B",BudgetCorrente.Tipo);
        }

        /// <summary>
        /// Sums the ledger movements of every linked sub-account for the given year by month, each
        /// as debit minus credit, sign reversed for revenue rows and rounded to whole units. tipo
        /// "C" writes the sums as actuals; any other value writes them as monthly budget and clears
        /// the annual budget. Months that sum to zero are stored as null.
        /// </summary>
        private void Calcolosaldi(ObservableCollection<Budgetcontabconti> listaconti, Budgetcontabvalori valori, int esercizio, string tipo,string costoricavo)
        {
            decimal? gennaio = 0;
            decimal? febbraio = 0;
            decimal? marzo = 0;
            decimal? aprile = 0;
            decimal? maggio = 0;
            decimal? giugno = 0;
            decimal? luglio = 0;
            decimal? agosto = 0;
            decimal? settembre = 0;
            decimal? ottobre = 0;
            decimal? novembre = 0;
            decimal? dicembre = 0;



            foreach (Budgetcontabconti item in listaconti)

            {
                // One provider call per linked sub-account, keyed by IdSottoconto, which holds the
                // sub-account's IdSchedeContabili as stored by AggiornaSottoconto.
                ObservableCollection<ListaEC> lista = provider.GetListaEC(esercizio,item.IdSottoconto);
                int segno = 1;
                // Revenue rows are mostly credits, so reversing the sign makes them positive:
                // debit 40 and credit 250 give 210 for a revenue row and −210 for a cost row.
                if (costoricavo == "R") segno = -1;
                foreach (ListaEC regep in lista)
                {
                    int mese = regep.DataRegistrazione.Month;
                    // A movement dated outside the requested year is counted in December.
                    if (regep.DataRegistrazione.Year != esercizio) mese = 12;
                    switch (mese)
                    {
                        case 1:
                            // Each movement is rounded before it is added, so a month's total is a
                            // sum of whole amounts rather than the rounded sum.
                            gennaio = gennaio + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);

                            break;
                        case 2:
                            febbraio = febbraio + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 3:
                            marzo = marzo + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 4:
                            aprile = aprile + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 5:
                            maggio = maggio + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 6:
                            giugno = giugno + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 7:
                            luglio = luglio + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 8:
                            agosto = agosto + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);
                            break;
                        case 9:
                            settembre = settembre + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);

                            break;
                        case 10:
                            ottobre = ottobre + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);

                            break;
                        case 11:
                            novembre = novembre + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);

                            break;
                        case 12:
                            dicembre = dicembre + FunzioniNumeriche.Arrotonda((regep.ImportoDare.ToDecimal() - regep.ImportoAvere.ToDecimal()) * segno, 0);

                            break;
                    }
                }
            }

            // Zero months become null, so a month with no movements, or whose movements cancel
            // out, stays empty in the grid and in later sums.
            if (gennaio == 0) { gennaio = null; }
            if (febbraio == 0) { febbraio = null; }
            if (marzo == 0) { marzo = null; }
            if (aprile == 0) { aprile = null; }
            if (maggio == 0) { maggio = null; }
            if (giugno == 0) { giugno = null; }
            if (luglio == 0) { luglio = null; }
            if (agosto == 0) { agosto = null; }
            if (settembre == 0) { settembre = null; }
            if (ottobre == 0) { ottobre = null; }
            if (novembre == 0) { novembre = null; }
            if (dicembre == 0) { dicembre = null; }

            if (tipo == "C")
            {
                valori.Consuntivo01 = gennaio;
                valori.Consuntivo02 = febbraio;
                valori.Consuntivo03 = marzo;
                valori.Consuntivo04 = aprile;
                valori.Consuntivo05 = maggio;
                valori.Consuntivo06 = giugno;
                valori.Consuntivo07 = luglio;
                valori.Consuntivo08 = agosto;
                valori.Consuntivo09 = settembre;
                valori.Consuntivo10 = ottobre;
                valori.Consuntivo11 = novembre;
                valori.Consuntivo12 = dicembre;
            }
            else
            {

                // The budget branch clears the annual amount so that the next reload does not let
                // ctrBudgetAnnuo overwrite the months just written.
                valori.Budget = null ;
                valori.Budget01 = gennaio;
                valori.Budget02 = febbraio;
                valori.Budget03 = marzo;
                valori.Budget04 = aprile;
                valori.Budget05 = maggio;
                valori.Budget06 = giugno;
                valori.Budget07 = luglio;
                valori.Budget08 = agosto;
                valori.Budget09 = settembre;
                valori.Budget10 = ottobre;
                valori.Budget11 = novembre;
                valori.Budget12 = dicembre;

            }

        }
        #region Stampa

        /// <summary>
        /// Builds the Excel report in memory. It clears the sums held by parent rows for the print
        /// year, sums each leaf's figures into its ancestors, clears months after MeseStampa,
        /// copies the embedded template to a temporary file, writes the rows and totals, lets the
        /// user save the result, and finally reloads the list to discard these in-memory changes.
        /// </summary>
        internal void StampaBudget()
        {
            #region Azzeramento livelli superiori

            foreach (Budgetcontab item in ListaTabellaBudget)
            {
                // Parent rows already hold sums added by SommaLivelli during the last reload; they
                // are cleared first, otherwise summing the leaves again would double every total.
                if (ListaTabellaBudget.FirstOrDefault(x => x.IdParent == item.Id) != null)
                {
                    Budgetcontabvalori valori = item.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa);
                    if (valori == null)
                    {
                        valori = new Budgetcontabvalori();
                        valori.IdAzienda = (short)AziendaCorrente.Id;
                        valori.Esercizio = EsercizioStampa;
                        valori.IdBudgetContab = item.Id;
                        // A missing parent row for the print year is saved at once while still
                        // empty and added to the list, so the sums below have a row to go into.
                        provider.AggiornaBudgetvalori(valori);
                        item.ListaValori.Add(valori);
                    }
                    valori.Budget01 = null;
                    valori.Budget02 = null;
                    valori.Budget03 = null;
                    valori.Budget04 = null;
                    valori.Budget05 = null;
                    valori.Budget06 = null;
                    valori.Budget07 = null;
                    valori.Budget08 = null;
                    valori.Budget09 = null;
                    valori.Budget10 = null;
                    valori.Budget11 = null;
                    valori.Budget12 = null;

                    valori.Consuntivo01 = null;
                    valori.Consuntivo02 = null;
                    valori.Consuntivo03 = null;
                    valori.Consuntivo04 = null;
                    valori.Consuntivo05 = null;
                    valori.Consuntivo06 = null;
                    valori.Consuntivo07 = null;
                    valori.Consuntivo08 = null;
                    valori.Consuntivo09 = null;
                    valori.Consuntivo10 = null;
                    valori.Consuntivo11 = null;
                    valori.Consuntivo12 = null;
                }
            }

            #endregion

            #region Somma livelli inferiori

            foreach (Budgetcontab item in ListaTabellaBudget)
            {
                // Only leaf rows are summed upward; parents get their values only through
                // SommaValoriStampa.
                if (ListaTabellaBudget.FirstOrDefault(x => x.IdParent == item.Id) == null)
                {
                    Budgetcontabvalori valori = item.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa);
                    if (valori == null)
                    {
                        valori = new Budgetcontabvalori();
                        valori.IdAzienda = (short)AziendaCorrente.Id;
                        valori.Esercizio = EsercizioStampa;
                        valori.IdBudgetContab = item.Id;
                        provider.AggiornaBudgetvalori(valori);
                        item.ListaValori.Add(valori);
                    }
                    SommaValoriStampa(valori, item.IdParent);
                }
            }

            #endregion

            #region Azzeramento mesi successivi

            // Month fields are reached by name through reflection: with MeseStampa 9, Budget10 to
            // Budget12 and Consuntivo10 to Consuntivo12 are cleared in every row, so totals
            // include only January to September.
            if (MeseStampa < 12)
            {
                foreach (Budgetcontab item in ListaTabellaBudget)
                {
                    foreach (Budgetcontabvalori valori in item.ListaValori)
                    {
                        for (int i = MeseStampa + 1; i <= 12; i++)
                        {
                            valori.GetType().GetProperty("Budget" + i.ToString("00")).SetValue(valori, null, null);
                            valori.GetType().GetProperty("Consuntivo" + i.ToString("00")).SetValue(valori, null, null);
                        }
                    }
                }
            }

            #endregion

            #region Cprpo del file

            // The Excel template is an embedded resource of this assembly; the resource name is
            // the default namespace followed by the folder and file name.
            Assembly assembly = GetType().Assembly;
            // Resources will be "Filename default namespace"

            Stream stream = assembly.GetManifestResourceStream("BudgetContabilita.Modelli.Budget.xls");

            #endregion

            #region Salvataggio file in modo temporaneo

            // StampeExport on the shared server folder is the folder offered for saving the final
            // file; both folders are created when missing.
            var cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\";
            if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
            var cartellavar = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\";
            if (!Directory.Exists(cartellavar)) Directory.CreateDirectory(cartellavar);
            // The temporary file is named from the company's tax code and the four-digit year, for
            // example a year of 2024 gives the suffix -2024.
            var nomefile = AziendaCorrente.CodiceFiscale + "-" + EsercizioStampa.ToString("0000") ;
            var percorsoFileFinale = cartellavar + nomefile + ".XLS";
            // The template is read whole into memory and written to the temporary path, which
            // FunzioniExcel then opens and edits.
            byte[] arr = new byte[stream.Length];
            stream.Read(arr, 0, arr.Length);
            var fileStream = new FileStream(percorsoFileFinale, FileMode.Create);
            fileStream.Write(arr, 0, arr.Length);
            fileStream.Flush();
            fileStream.Close();

            #endregion

            FunzioniExcel foglio = new FunzioniExcel(percorsoFileFinale);
            int colonna = 0;
            // Rows 1 and 2 are header rows; StampaRigoAnalitico adds 1 before writing, so the
            // first budget row lands on row 3.
            Rigo = 2;

            if (TipoStampa == "A")
            {
                foglio.ScriviCella("A1", "Budget di previsione analitico anno " + EsercizioStampa);
                foglio.ScriviCella("D1", "Data e ora di stampa " + DateTime.Now.ToString());

                #region Stampa
                colonna = 0;
                Rigo = 2;
                // Roots are printed in Id order, each followed by its subtree, so the sheet
                // follows the tree layout; Id 0 is skipped as in CaricaTreeView.
                var livelli = ListaTabellaBudget.Where(x => x.IdParent == null).OrderBy(o => o.Id);
                foreach (Budgetcontab item in livelli)
                {
                    if (item.Id == 0) { continue; }
                    StampaRigoAnalitico(colonna, foglio, item);

                    Stampatreenodi(colonna, foglio, item.Id);
                }

                #endregion

                #region Stampa totali
                // Leaves a gap after the last block; rigoinizio is the last row of the row blocks
                // and marks where the column borders of that area end.
                Rigo = Rigo + 2;

                int rigoinizio = Rigo - 2;
                // The cost total is taken from the first root row of type "C", which after the
                // summing above holds the sum of its leaves; if that row or its year row is
                // missing, StampaValori gets null and writes no figures.
                var itembgc = ListaTabellaBudget.FirstOrDefault(x => x.Tipo == "C" && x.IdParent == null);
                Budgetcontabvalori valoribgc = new Budgetcontabvalori();
                if (itembgc != null)
                    valoribgc = itembgc.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa);

                Rigo = Rigo + 1;
                foglio.ScriviCella("A" + Rigo, "Tot. Budget Costi");
                foglio.ScriviCella("A" + (Rigo+1), "Tot. Consuntivo Costi");
                foglio.ScriviCella("A" + (Rigo+2), "Tot. Scostamento Costi");

                // StampaValori writes at the current Rigo, so each total block is labelled at Rigo
                // to Rigo+2 and then Rigo moves past it.
                StampaValori(valoribgc, foglio);
                Rigo = Rigo + 3;

                var itembgr = ListaTabellaBudget.FirstOrDefault(x => x.Tipo == "R" && x.IdParent == null);
                Budgetcontabvalori valoribgr = new Budgetcontabvalori();
                if (itembgr != null)
                    valoribgr = itembgr.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa);

                Rigo = Rigo + 1;
                foglio.ScriviCella("A" + Rigo, "Tot. Budget Ricavi");
                foglio.ScriviCella("A" + (Rigo + 1), "Tot. Consuntivo Ricavi");
                foglio.ScriviCella("A" + (Rigo + 2), "Tot. Scostamento Ricavi");

                StampaValori(valoribgr, foglio);
                Rigo = Rigo + 3;

                var valoribgt = new Budgetcontabvalori();
                Rigo = Rigo + 1;
                foglio.ScriviCella("A" + Rigo, "Totale Budget Costi/Ricavi");
                foglio.ScriviCella("A" + (Rigo + 1), "Totale Consuntivo Costi/Ricavi");
                foglio.ScriviCella("A" + (Rigo + 2), "Totale Scostamento Costi/Ricavi");

                // The net block is revenue minus cost for each printed month; null month values
                // convert to 0 here, so a missing side counts as zero.
                for (int i = 1; i <= MeseStampa; i++)
                {
                    decimal valcosti=0;
                    decimal valricavi=0;

                    if (valoribgc != null) valcosti = Convert.ToDecimal(valoribgc.GetType().GetProperty("Budget" + i.ToString("00")).GetValue(valoribgc, null));
                    if (valoribgr != null) valricavi = Convert.ToDecimal(valoribgr.GetType().GetProperty("Budget" + i.ToString("00")).GetValue(valoribgr, null));
                    valoribgt.GetType().GetProperty("Budget" + i.ToString("00")).SetValue(valoribgt,valricavi-valcosti);

                    if (valoribgc != null) valcosti = Convert.ToDecimal(valoribgc.GetType().GetProperty("Consuntivo" + i.ToString("00")).GetValue(valoribgc, null));
                    if (valoribgr != null) valricavi = Convert.ToDecimal(valoribgr.GetType().GetProperty("Consuntivo" + i.ToString("00")).GetValue(valoribgr, null));
                    valoribgt.GetType().GetProperty("Consuntivo" + i.ToString("00")).SetValue(valoribgt,valricavi-valcosti);
                }

                StampaValori(valoribgt, foglio);
                Rigo = Rigo + 2;


                #endregion

                #region formattazioni 
                // Fonts and cell sizes are set over the whole written area, from row 3 or 2 down
                // to the final Rigo and across columns A to O.
                foglio.CarattereCella("A3:O" + Rigo, 6, "Time New Roman");
                foglio.CarattereCella("C3:O" + Rigo, (decimal)7.5, "Time New Roman");
                foglio.DimensioniCella("C2:O" + Rigo, (decimal)6.5, -4152, (decimal)2.00, (decimal)9.00);

                // Character codes 65 to 80 are the letters A to P, so every printed column gets a
                // left border, over the row blocks first and then from the first total row down.
                for (int i = 65; i <= 80; i++)
                {
                    var cell = ((char)i).ToString() + "3:" + ((char)i).ToString()+ rigoinizio.ToString();
                    foglio.BordoCella(cell, XlBordersIndex.xlEdgeLeft,(decimal)1.0);
                }

                for (int i = 65; i <= 80; i++)
                {
                    var cell = ((char)i).ToString() + (rigoinizio+3).ToString() + ":" + ((char)i).ToString()+ Rigo.ToString();
                    foglio.BordoCella(cell, XlBordersIndex.xlEdgeLeft,(decimal)1.0);
                }
                #endregion
            }

            // Varie.SalvaFile returns the chosen path or null; only a non-null path is saved, and
            // the workbook is closed in both cases.
            var files = Varie.SalvaFile(cartella, nomefile, "xls");
            if (files != null)
                foglio.SaveAs(files);
            foglio.Close();

            #region Elimina file temporaneo

            // The temporary copy is removed once the workbook is closed.
            FileInfo file = new FileInfo(percorsoFileFinale);
            file.Delete();

            #endregion

            #region Ricarico tabella budget

            // Reloading discards the clearing, summing and month cuts made in memory for printing,
            // so the table again shows normal figures.
            CaricaTabellaBudget();

            #endregion

            Varie.ProcessStart(files);
        }

        /// <summary>
        /// Adds one leaf's twelve budget and twelve actual months into its parent's row for the
        /// print year, adding a row in memory if missing, then repeats for each further ancestor
        /// with the same leaf values, so every ancestor up to the root receives the leaf once.
        /// </summary>
        private void SommaValoriStampa(Budgetcontabvalori valori, int? idParent)
        {
            Budgetcontab itemp = ListaTabellaBudget.FirstOrDefault(x => x.Id == idParent);
            if (itemp == null) return;
            Budgetcontabvalori valt = itemp.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa );
            if (valt == null)
            {
                valt = new Budgetcontabvalori();
                valt.IdAzienda = (short)AziendaCorrente.Id;
                valt.Esercizio = EsercizioStampa;
                valt.IdBudgetContab = itemp.Id;
                itemp.ListaValori.Add(valt);
            }
            valt.Budget01 = FunzioniNumeriche.AggiungiValore(valt.Budget01, valori.Budget01);
            valt.Budget02 = FunzioniNumeriche.AggiungiValore(valt.Budget02, valori.Budget02);
            valt.Budget03 = FunzioniNumeriche.AggiungiValore(valt.Budget03, valori.Budget03);
            valt.Budget04 = FunzioniNumeriche.AggiungiValore(valt.Budget04, valori.Budget04);
            valt.Budget05 = FunzioniNumeriche.AggiungiValore(valt.Budget05, valori.Budget05);
            valt.Budget06 = FunzioniNumeriche.AggiungiValore(valt.Budget06, valori.Budget06);
            valt.Budget07 = FunzioniNumeriche.AggiungiValore(valt.Budget07, valori.Budget07);
            valt.Budget08 = FunzioniNumeriche.AggiungiValore(valt.Budget08, valori.Budget08);
            valt.Budget09 = FunzioniNumeriche.AggiungiValore(valt.Budget09, valori.Budget09);
            valt.Budget10 = FunzioniNumeriche.AggiungiValore(valt.Budget10, valori.Budget10);
            valt.Budget11 = FunzioniNumeriche.AggiungiValore(valt.Budget11, valori.Budget11);
            valt.Budget12 = FunzioniNumeriche.AggiungiValore(valt.Budget12, valori.Budget12);

            valt.Consuntivo01 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo01, valori.Consuntivo01);
            valt.Consuntivo02 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo02, valori.Consuntivo02);
            valt.Consuntivo03 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo03, valori.Consuntivo03);
            valt.Consuntivo04 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo04, valori.Consuntivo04);
            valt.Consuntivo05 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo05, valori.Consuntivo05);
            valt.Consuntivo06 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo06, valori.Consuntivo06);
            valt.Consuntivo07 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo07, valori.Consuntivo07);
            valt.Consuntivo08 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo08, valori.Consuntivo08);
            valt.Consuntivo09 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo09, valori.Consuntivo09);
            valt.Consuntivo10 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo10, valori.Consuntivo10);
            valt.Consuntivo11 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo11, valori.Consuntivo11);
            valt.Consuntivo12 = FunzioniNumeriche.AggiungiValore(valt.Consuntivo12, valori.Consuntivo12);


            // Recursion stops at a root, where IdParent is null or zero.
            if (!itemp.IdParent.IsNullOrZero()) SommaValoriStampa(valori, itemp.IdParent);
        }

        /// <summary>
        /// Each level is indented three characters more than its parent, and every child row is
        /// printed right before its own subtree.
        /// </summary>
        private void Stampatreenodi(int colonna,FunzioniExcel foglio,int idparent)
        {
            colonna = colonna + 3;
            var albero = ListaTabellaBudget.Where(x => x.IdParent == idparent).OrderBy(o => o.Id);
            foreach (Budgetcontab item in albero)
            {
                StampaRigoAnalitico(colonna, foglio, item);

                Stampatreenodi(colonna, foglio, item.Id);
            }
        }

        /// <summary>
        /// Writes one three-row block (budget, actual, difference) for a row; a row without values
        /// for the print year prints empty figures but keeps its labels.
        /// </summary>
        private void StampaRigoAnalitico(int colonna, FunzioniExcel foglio, Budgetcontab item)
        {
            Budgetcontabvalori valori = item.ListaValori.FirstOrDefault(x => x.Esercizio == EsercizioStampa);
            if (valori == null)
                valori = new Budgetcontabvalori();


            #region foglio report

            var descrizione = item.Descrizione;
            // Row counter walk: with Rigo 2 the block uses rows 3 to 5 and Rigo ends at 5, so the
            // next block starts at row 6, three rows per budget row.
            Rigo = Rigo + 1;
            // Indentation is made of colonna spaces before the description; roots, at 0, are not
            // padded.
            if (colonna != 0) descrizione = FunzioniStringhe.PadLeft("", colonna) + item.Descrizione;

            foglio.ScriviCella("A" + Rigo, descrizione);
            foglio.ScriviCella("B" + Rigo, "Budget");
            foglio.ScriviCella("B" + (Rigo + 1), "Consun.");
            foglio.ScriviCella("B" + (Rigo + 2), "Diff.");

            StampaValori(valori,foglio);

            Rigo = Rigo + 2;

            #endregion
        }

        /// <summary>
        /// Writes the budget, actual and difference months of a values row into three rows starting
        /// at Rigo and the three yearly totals into column O. Properties are read by name through
        /// reflection, and null values convert to 0. A null row writes nothing at all.
        /// </summary>
        private void StampaValori(Budgetcontabvalori valori,FunzioniExcel foglio)
        {
            string cell = string.Empty;
            decimal decvalori=0;
            if (valori == null) return;


            for (int i = 1; i <= MeseStampa; i++)
            {
                #region Budget
                // Month i goes to column 66 + i, so January is C and December is N, leaving column
                // O for the totals.
                cell = ((char)(66 + i)).ToString() + Rigo.ToString();
                decvalori = Convert.ToDecimal(valori.GetType().GetProperty("Budget" + i.ToString("00")).GetValue(valori, null));
                foglio.ScriviCella(cell, decvalori.ToString());
                foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");
                #endregion
            }
            for (int i = 1; i <= MeseStampa; i++)
            {
                #region consuntivo
                cell = ((char)(66 + i)).ToString() + (Rigo + 1).ToString();
                decvalori = Convert.ToDecimal(valori.GetType().GetProperty("Consuntivo" + i.ToString("00")).GetValue(valori, null));
                foglio.ScriviCella(cell, decvalori.ToString());
                foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");
                #endregion
            }

            for (int i = 1; i <= MeseStampa; i++)
            {
                #region Differenza
                cell = ((char)(66 + i)).ToString() + (Rigo + 2).ToString();
                decvalori = Convert.ToDecimal(valori.GetType().GetProperty("Differenza" + i.ToString("00")).GetValue(valori, null));
                foglio.ScriviCella(cell, decvalori.ToString());
                foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");
                #endregion
            }


            #region Totali
            // The three totals are read from the BudgetTotale, ConsuntivoTotale and
            // DifferenzaTotale properties of the values row.
            cell = "O" + Rigo.ToString();
            decvalori = Convert.ToDecimal(valori.GetType().GetProperty("BudgetTotale").GetValue(valori, null));
            foglio.ScriviCella(cell, decvalori.ToString());
            foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");

            cell = "O" + (Rigo + 1).ToString();
            decvalori = Convert.ToDecimal(valori.GetType().GetProperty("ConsuntivoTotale").GetValue(valori, null));
            foglio.ScriviCella(cell, decvalori.ToString());
            foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");

            cell = "O" + (Rigo + 2).ToString();
            decvalori = Convert.ToDecimal(valori.GetType().GetProperty("DifferenzaTotale").GetValue(valori, null));
            foglio.ScriviCella(cell, decvalori.ToString());
            foglio.FormatoNumeroricoCella(cell, "#,###;[Red](#,###)");


            #endregion

            #region Bordi
            // The range covers the block's three rows from column A to O and gets a border on each
            // outer edge.
            cell = "A" + (Rigo+2).ToString() + ":O" + Rigo.ToString();
            foglio.BordoCella(cell, XlBordersIndex.xlEdgeLeft, (decimal)1.0);
            foglio.BordoCella(cell, XlBordersIndex.xlEdgeTop, (decimal)1.0);
            foglio.BordoCella(cell, XlBordersIndex.xlEdgeBottom, (decimal)1.0);
            foglio.BordoCella(cell, XlBordersIndex.xlEdgeRight, (decimal)1.0);

            #endregion

        }

        /// <summary>
        /// Formats an amount with no decimals, group separators from the current culture and
        /// negatives in brackets, for example −1234 gives (1,234) under an English culture.
        /// </summary>
        private string FormattaImporto(decimal importo)
        {
            string formattato = importo.ToString("#,###;(#,###)");
            return formattato;
        }

        #endregion

        /// <summary>
        /// Rebuilds the side panel: it is cleared, shown if collapsed and left with no active
        /// button. The Stampa button is always added; the Tabella button depends on the licence and
        /// user checks in the condition.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            if (InfoGlobali.LicenzaUso != "843" || (InfoGlobali.LicenzaUso == "843" && InfoGlobali.CodiceUtente == "Marco")) Pannello.AggiungiBottone("Tabella", RichiamoTabella);

            Pannello.AggiungiBottone("Stampa", RichiamoStampa);
        }

        /// <summary>
        /// Switches to the table page, passing this view model and the page stack.
        /// </summary>
        private void RichiamoTabella() { InfoPage.CambiaPage<UCBudgetContabilitaTabella>(ListaUC, this); }

        /// <summary>
        /// Resets the print options to analytic type, current year and month 12 each time before
        /// switching to the print page.
        /// </summary>
        private void RichiamoStampa() 
        {
            TipoStampa = "A";
            EsercizioStampa = AziendaCorrente.EsercizioCorrente.Value;
            MeseStampa = 12;
            InfoPage.CambiaPage<UCBudgetContabilitaStampa>(ListaUC, this); }


    }
}
