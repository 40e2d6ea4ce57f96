/*
 * Reads the open bills of the current company activity, lets the user pick them by hand or up to a
 * maximum amount, saves and prints a presentation slip, and writes the bank file for a saved slip.
 * The file is either a fixed-width RIBA or RID text file or a CBI SEPA direct-debit XML file. The
 * constructor loads the lookup lists and defaults. LeggiEffetti and Stampa run their work on a
 * BackgroundWorker and finish in completion handlers that rethrow any worker error.
 * DistintaCorrente, ListaEffetti, ListaIban and ListaClientiFornitori are shared by most methods,
 * and clcUtilizzoBanca keeps the credit line (castelletto) of the chosen bank and its residue
 * colours up to date.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Controlli;
using Controlli.Command;
using EstrazioneEffetti.DataAccess;
using EstrazioneEffetti.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Effetti = LibreriaMagazzino.Model.Effetti;
using ClientiFornitori = EstrazioneEffetti.Model.ClientiFornitori;


namespace EstrazioneEffetti.VVModel
{
    public class EstrazioneEffettiVVM : INotifyPropertyChanged
    {
        #region "vm interna"
        /// <summary>
        /// Page stack passed to InfoPage.VediPage and InfoPage.EsciPage. This class never assigns
        /// it, so it holds whatever stack the caller set before opening a page.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Data access for activities, accounts, clients, slips and castelletto usage; set once in
        /// the constructor and used by most reads and saves.
        /// </summary>
        readonly EstrazioneEffettiProvider provider;
        private Aziendeattivita attivitacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private ObservableCollection<Distintaeffetti> listadistinte;
        private Conticorrenti contocorrente;
        /// <summary>
        /// Id of the chosen presentation account in ListaIban. Zero means no bank: LeggiEffetti
        /// refuses to read, and clcUtilizzoBanca leaves ContoCorrente empty.
        /// </summary>
        private int bancapresentazionefiltro;
        private string tipoeffettofiltro;
        private string tipoincassofiltro;
        private DateTime datastampafiltro;
        private decimal? numerocopie;
        private bool swclcstampa;
        private Visibility swdistintefittizie;
        private ObservableCollection<Effetti> listaeffetti;
        private Effetti effettocorrente;
        private decimal totaledistinta;
        private ObservableCollection<StampaDistinta> listastampa;
        private Distintaeffetti distintacorrente;
        private ObservableCollection<StampaDistintaDocumenti> listastampadocumenti;
        private Brush residuoback;
        private Brush residuofore;
        private bool swcontabilizzata;
        private DateTime? dalladataFiltro;
        private DateTime? alladataFiltro;
        private bool swdistintevecchie;

        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino { get; set; }
        public Aziendeattivita AttivitaCorrente { get => attivitacorrente; set { attivitacorrente = value; OnPropertyChanged(); } }
        public Conticorrenti ContoCorrente { get => contocorrente; set { contocorrente = value; OnPropertyChanged(); } }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get => listaattivita; set { listaattivita = value; OnPropertyChanged(); } }
        public ObservableCollection<Distintaeffetti> ListaDistinte { get => listadistinte; set { listadistinte = value; OnPropertyChanged(); } }
        /// <summary>
        /// Loaded once in the constructor. Every lookup of a bill's customer by IdCliente uses
        /// First on this list, so a bill whose customer is missing here makes that lookup throw.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Effetti> ListaEffetti { get => listaeffetti; set { listaeffetti = value; OnPropertyChanged(); } }
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIncasso { get; set; }
        /// <summary>
        /// Accounts of the current company's own registry entry. Their Id is matched against
        /// BancaPresentazioneFiltro and against the BancaPresentazione of a slip.
        /// </summary>
        public ObservableCollection<Conticorrenti> ListaIban { get; set; }
        public int BancaPresentazioneFiltro { get => bancapresentazionefiltro; set { bancapresentazionefiltro = value; OnPropertyChanged(); } }
        public string TipoEffettoFiltro { get => tipoeffettofiltro; set { tipoeffettofiltro = value; OnPropertyChanged(); } }
        public string TipoIncassoFiltro { get => tipoincassofiltro; set { tipoincassofiltro = value; OnPropertyChanged(); } }
        public DateTime DataStampaFiltro { get => datastampafiltro; set { datastampafiltro = value; OnPropertyChanged(); } }
        public decimal? NumeroCopie { get => numerocopie; set { numerocopie = value; OnPropertyChanged(); } }
        /// <summary>
        /// Set to false when a background read or print starts and back to true in its completion
        /// handler, after the error check, so it stays false if the worker failed.
        /// </summary>
        public bool swClcStampa { get => swclcstampa; set { swclcstampa = value; OnPropertyChanged(); } }
        public bool swDistinteVecchie { get => swdistintevecchie; set { swdistintevecchie = value; OnPropertyChanged(); } }
        /// <summary>
        /// Visible for only one value of InfoGlobali.LicenzaUso, set in VediPageDistinta; Hidden
        /// otherwise.
        /// </summary>
        public Visibility swDistinteFittizie { get => swdistintefittizie; set { swdistintefittizie = value; OnPropertyChanged(); } }
        public Effetti EffettoCorrente { get => effettocorrente; set { effettocorrente = value; OnPropertyChanged(); } }
        /// <summary>
        /// Sum of the flagged bills from clcDistinta, or the saved amount of a reopened slip in
        /// StampaDistinta. clcUtilizzoBanca adds it to the recorded bank usage in the "E" case.
        /// </summary>
        public decimal TotaleDistinta { get => totaledistinta; set { totaledistinta = value; OnPropertyChanged(); } }
        public ObservableCollection<StampaDistinta> ListaStampa { get => listastampa; set { listastampa = value; OnPropertyChanged(); } }
        public Distintaeffetti DistintaCorrente { get => distintacorrente; set { distintacorrente = value; OnPropertyChanged(); } }
        public ObservableCollection<StampaDistintaDocumenti> ListaStampaDocumenti { get => listastampadocumenti; set { listastampadocumenti = value; OnPropertyChanged(); } }
        /// <summary>
        /// Colours of the castelletto residue: red background with white text when the residue is
        /// negative, white with black otherwise.
        /// </summary>
        public Brush ResiduoBack { get => residuoback; set { residuoback = value; OnPropertyChanged(); } }
        public Brush ResiduoFore { get => residuofore; set { residuofore = value; OnPropertyChanged(); } }
        /// <summary>
        /// Holds the last result of AbilitaCancellaAggiornaDistintaCommand and is rewritten each
        /// time that predicate is evaluated.
        /// </summary>
        public bool swContabilizzata { get => swcontabilizzata; set { swcontabilizzata = value; OnPropertyChanged(); } }
        /// <summary>
        /// Start and end of the date range passed to LeggiDistinte; RichiamoDistinte sets both
        /// before the first read.
        /// </summary>
        public DateTime? DallaDataFiltro { get => dalladataFiltro; set { dalladataFiltro = value; OnPropertyChanged(); } }
        public DateTime? AllaDataFiltro { get => alladataFiltro; set { alladataFiltro = value; OnPropertyChanged(); } }

        #endregion

        #region "comandi"
        /// <summary>
        /// The four slip commands are created in VediPageDistinta; they are null until that page
        /// has been opened.
        /// </summary>
        public DelegateCommand AggiornaDistintaCommand { get; private set; }
        public DelegateCommand CancellaDistintaCommand { get; private set; }
        public DelegateCommand StampaDistintaCommand { get; private set; }
        public DelegateCommand FileDistintaCommand { get; private set; }
        #endregion
        #region "COSTRUTTORI E PROPRIETA CALCOLATE"


        public event PropertyChangedEventHandler PropertyChanged;
        readonly ToolTip tooltip = new ToolTip();
        // The bank branch of an IBAN and the printable registry entry, both read from the
        // database: the RIBA records and the RID XML file look them up through these.
        internal Func<string, Filiali> CercaFiliale = RicercaBancheProvider.GetFiliale;
        internal Func<int, AnagraficaStampe> CercaAnagrafica = GestioneAnagrafica.Varie.GetAnagrafica;

        /// <summary>
        /// The order of the steps matters: the company, lists and activity must be set before the
        /// closing castelletto calculation, which reads them.
        /// </summary>
        public EstrazioneEffettiVVM(EstrazioneEffettiProvider provider)
        {
            this.provider = provider;
            // The current company comes from the global id; .Value throws if no company id is set.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);

            // The three collection types are fixed here, not read from a table. FineStampaDistinta
            // looks up the description of TipoIncassoFiltro in this list with First, so the filter
            // must hold one of these codes.
            ListaTipiIncasso = new ObservableCollection<Tabelle>
            {
                new Tabelle{Codice = "SBF", Descrizione="Salvo buon fine"},
                new Tabelle{Codice = "INC", Descrizione="All'incasso"},
                new Tabelle{Codice = "SCO", Descrizione="Allo sconto"}
            };
            // Only entries of the bill-type table whose Sottotipo is "E" are offered.
            ListaTipiEffetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle((int)EstrazioneEffetti.Model.TabelleEE.TipologiaEffetto, ValoreNullo.Si).Where(x => x.Sottotipo == "E"));
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();

            ListaAttivita = this.provider.CaricaAttivita();
            ListaIban = provider.GetContiCorrente(AziendaCorrente.IdAnagrafica);
            ListaClientiFornitori = provider.GetClientiFornitori();
            // First throws if the provider returns no activity, so at least one activity is
            // required to open the screen.
            AttivitaCorrente = ListaAttivita.First();
            // The first account becomes the default presentation bank. With no accounts the filter
            // stays 0, and LeggiEffetti then asks the user to choose one.
            if (ListaIban.Count() != 0) BancaPresentazioneFiltro = ListaIban.FirstOrDefault().Id;
            // Defaults for the screen: bill type RB, collection type SBF, print date today and one
            // copy.
            TipoEffettoFiltro = "RB";
            TipoIncassoFiltro = "SBF";
            DataStampaFiltro = DateTime.Today;
            NumeroCopie = 1;
            swClcStampa = true;

            // Runs last because it needs ListaIban, AttivitaCorrente and DGMagazzino. With
            // TotaleDistinta still 0 it shows only the usage already recorded for the default
            // bank.
            clcUtilizzoBanca("E");
        }

        /// <summary>
        /// Enables the update and delete commands. As a side effect it writes its own result into
        /// swContabilizzata.
        /// </summary>
        private bool AbilitaCancellaAggiornaDistintaCommand()
        {
            bool swret = true;
            swContabilizzata = true;
            if (DistintaCorrente == null || DistintaCorrente.Id == 0)
                swret = false;
            else
            {
                // Allowed only for a saved slip that has a presentation or a collection journal
                // entry and no credit entry. For example, presentation entry 5 with collection and
                // credit empty gives true. Presentation and collection both empty gives false, and
                // any credit entry gives false.
                if ((FunzioniNumeriche.IsNullOrZero(DistintaCorrente.IdPrimaNotaPresentazione) && FunzioniNumeriche.IsNullOrZero(DistintaCorrente.IdPrimaNotaIncasso)) ||
                   (!FunzioniNumeriche.IsNullOrZero(DistintaCorrente.IdPrimaNotaAccredito)))
                    swret = false;
            }
            if (!swret) swContabilizzata = false;
            return swret;
        }

        /// <summary>
        /// Printing and file creation need a saved slip, one whose Id is not 0.
        /// </summary>
        private bool AbilitaStampaDistintaCommand()
        {
            bool swret = true;
            if (DistintaCorrente == null || DistintaCorrente.Id == 0) swret = false;
            return swret;
        }

        private bool AbilitaFileDistintaCommand()
        {
            bool swret = true;
            if (DistintaCorrente == null || DistintaCorrente.Id == 0) swret = false;
            return swret;
        }
        #endregion

        #region "METODI"

        /// <summary>
        /// public void LeggiEffetti()
        /// Lettura effetti dopo check obbligatori
        /// </summary>
        public void LeggiEffetti()
        {
            // Nothing is read unless the user's module is active today.
            if (Varie.controlloattivazionemodulo((int)InfoGlobali.ModuloUtente, DateTime.Today) != true)
            {
                MessageBox.Show("Modulo non attivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // Zero means no presentation bank has been chosen yet.
            if (BancaPresentazioneFiltro == 0)
            {
                MessageBox.Show("Scegliere una banca di presentazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // The read runs off the UI thread, and FineLetturaEffetti handles the end of the work.
            System.ComponentModel.BackgroundWorker v_Thread = new System.ComponentModel.BackgroundWorker();
            v_Thread.DoWork += LetturaEffetti;
            v_Thread.RunWorkerCompleted += FineLetturaEffetti;
            v_Thread.RunWorkerAsync();
        }
        private void LetturaEffetti(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            swClcStampa = false;
            // Reads the bills of the current activity for the chosen bill type. The other
            // arguments are fixed values passed on to the library.
            ListaEffetti = LibreriaMagazzino.Effetti.LeggiEffetti(AttivitaCorrente.Id, 0, null, null, TipoEffettoFiltro, true, false);
            // Bills with a zero amount are dropped. The rest are ordered by due date and then bill
            // number, and ImportoDistinta walks the list in this order.
            ListaEffetti = new ObservableCollection<Effetti>(ListaEffetti.Where(x => x.ImportoEffetto != 0));
            ListaEffetti = new ObservableCollection<Effetti>(ListaEffetti.OrderBy(d => d.DataScadenza).ThenBy(n => n.NumeroEffetto));
            foreach (Effetti item in ListaEffetti)
            {
                // Copies the customer's name onto each bill. First throws for a customer missing
                // from ListaClientiFornitori, and that exception reaches FineLetturaEffetti
                // through e.Error.
                item.RagionprineVane = ListaClientiFornitori.First(x => x.Id == item.IdCliente).RagionprineVane;
            }
        }

        private void FineLetturaEffetti(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            // A worker exception is rethrown here, in the completion handler, so swClcStampa is
            // not set back to true.
            if (e.Error != null)
            {
                throw e.Error;
            }
            swClcStampa = true;
        }

        /// <summary>
        /// Flags bills in list order for as long as the running total stays within a maximum typed
        /// by the user.
        /// </summary>
        public void ImportoDistinta()
        {
            if (ListaEffetti == null || ListaEffetti.Count == 0)
            {
                MessageBox.Show("Lista effetti vuota", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // The dialog accepts a decimal with up to 8 integer and 2 decimal digits.
            var inputBox = new InputBox("Importo massimo distinta", TipoTexbox.Decimale, 8, 2);
            inputBox.ShowDialog();
            // A value of zero leaves every selection as it was.
            if (inputBox.ValoreDecimale != 0)
            {
                decimal importomassimo = inputBox.ValoreDecimale;
                decimal importocalcolato = 0;
                foreach (Effetti effetto in ListaEffetti)
                {
                    // Every flag is cleared first, so earlier manual picks are replaced. A bill
                    // that does not fit is skipped, but later smaller ones can still be taken.
                    // With a maximum of 1000 and bills of 600, 500 and 300, the 600 and 300 bills
                    // are chosen, for a total of 900.
                    effetto.Scelta = false;
                    if ((importocalcolato + effetto.ImportoEffetto) <= importomassimo)
                    {
                        effetto.Scelta = true;
                        // Only the flags change here. TotaleDistinta is recalculated by
                        // clcDistinta from the flagged bills.
                        importocalcolato += effetto.ImportoEffetto;
                    }
                }
            }
        }

        /// <summary>
        /// Prints either the slip being built on the extraction screen or a saved slip reopened
        /// from the list; a new slip is saved before it is printed.
        /// </summary>
        public void StampaDistinta()
        {
            // Stops only when there is neither a selected amount nor a saved slip to reprint.
            if (TotaleDistinta == 0 && (DistintaCorrente == null || DistintaCorrente.Id == 0))
            {
                MessageBox.Show("Scegliere almeno un effetto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // A negative castelletto residue on the current account blocks printing, and with it
            // the creation of a new slip.
            if (ContoCorrente.ResiduoCastelletto < 0)
            {
                MessageBox.Show("Residuo castelletto negativo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // Zero or no value for the number of copies cancels, and nothing is saved or printed.
            NumeroCopie = VarieMagazzino.InputDecimali("Numero copie", 1, 0, 2);
            if (!FunzioniNumeriche.IsNullOrZero(NumeroCopie))
            {
                if (DistintaCorrente == null || DistintaCorrente.Id == 0)
                {
                    DistintaCorrente = new Distintaeffetti();
                    DistintaCorrente.IdAziendeAttivita = AttivitaCorrente.Id;
                    // The slip number is taken only when a new slip is created. An existing slip
                    // is reprinted with bridator own bills and settings.
                    DistintaCorrente.NumeroDistinta = Varie.GetNumerazione("DE", (int)AziendaCorrente.Codice, 0, 0, 0, "", true);
                    DistintaCorrente.BancaPresentazione = BancaPresentazioneFiltro;
                    DistintaCorrente.TipoPresentazione = TipoIncassoFiltro;
                    DistintaCorrente.DataStampa = DataStampaFiltro;
                    // Saves the new slip together with ListaEffetti. The Scelta flags on those
                    // bills are also what InizioStampaDistinta prints.
                    LibreriaMagazzino.Effetti.AggiornaDistinta(ListaEffetti, DistintaCorrente);
                }
                else
                {
                    // For a reopened slip, the saved amount and the slip's bills replace the
                    // screen values. Every bill is flagged so that InizioStampaDistinta prints all
                    // of them.
                    TotaleDistinta = DistintaCorrente.ImportoDistinta.Value;
                    ListaEffetti = new ObservableCollection<Effetti>(DistintaCorrente.ListaEffetti);
                    foreach (Effetti item in ListaEffetti)
                    {
                        item.Scelta = true;
                    }
                    // Restored because FineStampaDistinta reads the presentation bank from
                    // BancaPresentazioneFiltro and the collection description from
                    // TipoIncassoFiltro.
                    BancaPresentazioneFiltro = DistintaCorrente.BancaPresentazione;
                    TipoIncassoFiltro = DistintaCorrente.TipoPresentazione;
                }
                // Printing continues on a background worker through Stampa.
                Stampa();
            }
        }

        /// <summary>
        /// uc selects the source of the bank: "D" takes it from the saved slip and "E" from the
        /// screen filter. Any other value leaves banca at 0, so only ContoCorrente is reset.
        /// </summary>
        internal void clcUtilizzoBanca(string uc)
        {
            // Nothing is calculated before the account list exists.
            if (ListaIban == null) return;
            // Reset first, so that with bank 0 the screen shows an empty account instead of the
            // previous one.
            ContoCorrente = new Conticorrenti();
            int? banca = 0;
            switch (uc)
            {
                case "D":
                    // DistintaCorrente must already be set, as ModificaDistinta does before
                    // calling here.
                    banca = DistintaCorrente.BancaPresentazione;
                    break;
                case "E":
                    banca = BancaPresentazioneFiltro;
                    break;
            }
            if (banca != 0)
            {
                // First throws when the bank id is not in ListaIban.
                ContoCorrente = ListaIban.First(x => x.Id == banca);
                // Usage and residue are recomputed only when the account has a castelletto amount.
                // Otherwise the residue keeps the value it was loaded with.
                if (!FunzioniNumeriche.IsNullOrZero(ContoCorrente.ImportoCastelletto))
                {
                    ContoCorrente.UtilizzoCastelletto = provider.UtilizzoCastelletto(AttivitaCorrente.Id, (int)banca, DGMagazzino);
                    // On the extraction screen the slip being built is not saved yet, so its total
                    // is added to the recorded usage. Example: castelletto 10000, recorded usage
                    // 7000 and selected total 4000 give usage 11000 and residue -1000, which is
                    // shown in red.
                    if (uc == "E") ContoCorrente.UtilizzoCastelletto = FunzioniNumeriche.AggiungiValore(ContoCorrente.UtilizzoCastelletto, TotaleDistinta);
                    ContoCorrente.ResiduoCastelletto = (decimal)FunzioniNumeriche.SottraiValore(ContoCorrente.ImportoCastelletto, ContoCorrente.UtilizzoCastelletto);
                }
                if (ContoCorrente.ResiduoCastelletto < 0)
                {
                    ResiduoBack = Brushes.Red;
                    ResiduoFore = Brushes.White;
                }
                else
                {
                    ResiduoBack = Brushes.White;
                    ResiduoFore = Brushes.Black;
                }
            }
        }

        /// <summary>
        /// Recomputes the total of the flagged bills and then the castelletto figures. Flagged
        /// bills of 200 and 300 and an unflagged one of 150 give 500.
        /// </summary>
        internal void clcDistinta()
        {
            TotaleDistinta = ListaEffetti.Where(s => s.Scelta == true).Sum(x => x.ImportoEffetto);
            clcUtilizzoBanca("E");
        }

        internal void RichiamoDistinte()
        {
            // A new empty slip has Id 0, which keeps the slip commands disabled until one is
            // selected.
            DistintaCorrente = new Distintaeffetti();
            // In January the range starts on the first day of the previous year, so last year's
            // slips are still listed early in the new year. In other months it covers only the
            // current year.
            if (DateTime.Today.Month == 1)
            {
                DallaDataFiltro = new DateTime(DateTime.Today.Year - 1, 1, 1);
                AllaDataFiltro = new DateTime(DateTime.Today.Year, 12, 31);
            }
            else
            {
                DallaDataFiltro = new DateTime(DateTime.Today.Year, 1, 1);
                AllaDataFiltro = new DateTime(DateTime.Today.Year, 12, 31);
            }
            // The list is read before the page opens. VediPageDistinta then resets
            // DistintaCorrente, ContoCorrente and swDistinteVecchie.
            LeggiDistinte();
            VediPageDistinta();
        }

        internal void LeggiDistinte()
        {
            // Filters by activity, presentation bank, date range and the swDistinteVecchie flag;
            // the result replaces the bound list.
            ListaDistinte = provider.LeggiDistinte(AttivitaCorrente.Id, BancaPresentazioneFiltro, DallaDataFiltro, AllaDataFiltro, swDistinteVecchie);
        }

        /// <summary>
        /// Receives the selected list item, and the cast throws for anything that is not a
        /// Distintaeffetti. The castelletto is then computed for the slip's own bank, without
        /// adding TotaleDistinta.
        /// </summary>
        internal void ModificaDistinta(object distintaselezionato)
        {
            ContoCorrente = new Conticorrenti();
            DistintaCorrente = (Distintaeffetti)distintaselezionato;
            clcUtilizzoBanca("D");
        }

        internal void AggiornaDistinta()
        {
            // Saves the edited slip, then reloads the list so the grid shows the stored values.
            LibreriaMagazzino.Effetti.AggiornaDistinta(DistintaCorrente);
            LeggiDistinte();
        }

        internal void CancellaDistinta()
        {
            // Yes is the default button, and any other answer leaves the slip untouched.
            if (MessageBox.Show("Confermi la cancellazione della distinta ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) != MessageBoxResult.Yes) return;
            LibreriaMagazzino.Effetti.CancellaDistinta(DistintaCorrente.Id);
            // The empty replacement has Id 0, which disables the slip commands, and an empty bill
            // list so no bills of the deleted slip remain on screen.
            DistintaCorrente = new Distintaeffetti();
            DistintaCorrente.ListaEffetti = new ObservableCollection<Effetti>();
            LeggiDistinte();
        }

        /// <summary>
        /// Types RB and TR both produce the RIBA text file, and RI produces the XML direct-debit
        /// file. Any other type writes nothing and shows no message.
        /// </summary>
        internal void CreazioneFile()
        {
            switch (DistintaCorrente.TipoEffetto)
            {
                case "RB":
                    CreaRiba();
                    break;
                case "RI":
                    CreaRidXsd();
                    break;
                case "TR":
                    CreaRiba();
                    break;
            }
        }

        /// <summary>
        /// Gathers the company's print data and the presentation account, builds the file name, and
        /// has ScriviRiba write the records.
        /// </summary>
        internal void CreaRiba()
        {
            AnagraficaStampe aziendastampa;
            aziendastampa = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Conticorrenti contocorrente;
            // The slip's presentation account must be in ListaIban, or First throws.
            contocorrente = ListaIban.First(x => x.Id == DistintaCorrente.BancaPresentazione);
            // In an Italian IBAN, characters 5 to 9 are the ABI, 10 to 14 the CAB and 15 to 26 the
            // 12-character account. These Substring calls sit outside the try block, so a shorter
            // IBAN throws out of this method.
            string abivendita = contocorrente.Iban.Substring(5, 5);
            string cabvendita = contocorrente.Iban.Substring(10, 5);
            string conto = contocorrente.Iban.Substring(15, 12);

            // The file number comes from the RIBA counter for the company, the activity and the
            // slip's print year. It is requested before the folder is chosen.
            int numerofile = Varie.GetNumerazione("RIBA", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, DistintaCorrente.DataStampa.Value.Year, 0, "", true);
            // The folder dialog starts at the shared Telematici\RiBa path. An empty answer ends
            // the method without writing.
            string dirsalvataggio = Varie.SceltaDirectory(@"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\RiBa");
            if (string.IsNullOrEmpty(dirsalvataggio)) return;
            try
            {
                if (!Directory.Exists(dirsalvataggio)) Directory.CreateDirectory(dirsalvataggio);
                string pathfilesalvataggio = dirsalvataggio + "\\";
                // The name is the SIA code, the four-digit year and the six-digit number, so
                // number 12 ends in 000012.rib.
                string nomefile = AziendaCorrente.CodiceSia
                    + DistintaCorrente.DataStampa.Value.Year.ToString("0000")
                    + numerofile.ToString("000000")
                    + ".rib";
                pathfilesalvataggio += nomefile;
                // An older file with the same name is deleted first, so the writer opened in
                // append mode always starts from an empty file.
                if (File.Exists(pathfilesalvataggio)) File.Delete(pathfilesalvataggio);
                // With "using var", the writer is disposed at the end of the try block, so the
                // file is flushed and closed before the success message.
                using var sw = new StreamWriter(pathfilesalvataggio, true);
                ScriviRiba(sw, nomefile, aziendastampa, abivendita, cabvendita, conto);
            }
            catch (Exception ex)
            {
                // Errors from the folder, the file or ScriviRiba are shown here, and the success
                // message is skipped.
                MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio);
        }
        /// <summary>
        /// The records of the RIBA file: the header (IB), seven records for each bill of the slip
        /// and the trailer (EF), each 120 characters long.
        /// </summary>
        internal void ScriviRiba(TextWriter sw, string nomefile, AnagraficaStampe aziendastampa, string abivendita, string cabvendita, string conto)
        {
            //Intestazione ricevente.
            StringBuilder sb = new StringBuilder();
            // Header: " IB", SIA code, presentation ABI, today's date, the file name in 20
            // columns, 74 spaces and "E ", then padding.
            sb.Append(" IB");
            sb.Append(AziendaCorrente.CodiceSia);
            sb.Append(abivendita);
            // Two-digit day and month followed by the last two digits of the year. The date comes
            // from the current clock, not from the slip.
            sb.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
            sb.Append(ControllaCaratteri(nomefile, 20));
            sb.Append("".PadLeft(74));
            sb.Append("E ");
            // Every record is closed by padding it to 120 characters. Content already longer than
            // 120 would give PadRight a negative count, and the exception would reach CreaRiba's
            // message box.
            sb.Append("".PadRight(120 - sb.Length));
            sw.WriteLine(sb);
            // contarecord numbers the bills from 1 and tags all seven of each bill's records.
            // totaleimporti adds up the amounts in cents for the trailer.
            int contarecord = 0;
            decimal totaleimporti = 0;
            foreach (Effetti record in DistintaCorrente.ListaEffetti)
            {
                ClientiFornitori datiClieFornit;
                // First throws for a bill whose customer is not in ListaClientiFornitori.
                datiClieFornit = ListaClientiFornitori.First(x => x.Id == record.IdCliente);
                //Visualizzazione dati banche appoggio
                Filiali datiBancaAppoggio = new Filiali();
                // A value starting with "BANCA" is looked up by the text after those five letters,
                // and any other value as a whole. Substring throws when the value is shorter than
                // five characters.
                if (record.BancaAppoggio.Substring(0, 5) == "BANCA")
                    datiBancaAppoggio = CercaFiliale(record.BancaAppoggio.Substring(5));
                else
                    datiBancaAppoggio = CercaFiliale(record.BancaAppoggio);
                //Creo ora il record di tipo Creditore, con tutte le sue variabili
                contarecord++;
                sb = new StringBuilder();
                // Record 14: number, 12 spaces, due date, a fixed code, amount, sign, the
                // creditor's account, the debtor bank, SIA code and customer code.
                sb.Append(" 14");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append("".PadLeft(12));
                //Una sottostring che contiene la data di scadenza della ricevuta
                // di pagamento da quella di creazione del file RIBA
                sb.Append(record.DataScadenza.Day.ToString("00") + record.DataScadenza.Month.ToString("00") + record.DataScadenza.Year.ToString().Substring(2, 2));
                sb.Append("30000");
                // L' importo della ricevuta e' un campo che non supera i 13 caratteri alfanumerici
                int importoeffetto = (int)FunzioniNumeriche.Arrotonda(record.ImportoEffetto * 100, 0);
                totaleimporti += importoeffetto;
                sb.Append(importoeffetto.ToString("0000000000000"));
                sb.Append("-");
                // The creditor's ABI, CAB and account, all cut from the presentation IBAN.
                sb.Append(abivendita);
                sb.Append(cabvendita);
                sb.Append(conto);
                //Una sottostringa che identifichi i codici ABI e CAB dell'effetto RIBA
                sb.Append(datiBancaAppoggio.Abi.ToString("00000"));
                sb.Append(datiBancaAppoggio.Cab.ToString("00000"));
                sb.Append("".PadLeft(12));
                sb.Append(AziendaCorrente.CodiceSia);
                sb.Append("4");
                // The customer code in six digits followed by ten zeros.
                sb.Append(datiClieFornit.Codice.ToString("000000") + "0000000000");
                sb.Append("      ");
                sb.Append("E");
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                sb = new StringBuilder();
                // Record 20: the company name and locality, 24 columns each.
                sb.Append(" 20");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append(ControllaCaratteri(AziendaCorrente.RagionprineVane, 24));
                sb.Append(ControllaCaratteri(aziendastampa.Localita, 24));
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                sb = new StringBuilder();
                // Record 30: the debtor's name in 30 columns and 30 spaces, then the tax code or
                // VAT number.
                sb.Append(" 30");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append(ControllaCaratteri(datiClieFornit.RagionprineVane, 30));
                sb.Append("".PadLeft(30));
                // The tax code is used when present, otherwise the VAT number. This value is
                // not padded, so bridator length moves the columns that follow, and the final
                // padding fills the rest of the record.
                if (!string.IsNullOrEmpty(datiClieFornit.CodiceFiscale)) sb.Append(datiClieFornit.CodiceFiscale);
                else sb.Append(datiClieFornit.PartitaIva);
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                sb = new StringBuilder();
                sb.Append(" 40");
                sb.Append(contarecord.ToString("0000000"));
                // The domicile address is used when swIndirizzoRibaResidenza is true, the legal
                // address otherwise. After it come the postcode in five digits, the city in 19
                // columns, a space and the province.
                if (datiClieFornit.swIndirizzoRibaResidenza == true)
                    sb.Append(ControllaCaratteri(datiClieFornit.IndirizzoDomicilio, 30));
                else
                    sb.Append(ControllaCaratteri(datiClieFornit.IndirizzoLegale, 30));
                sb.Append(datiClieFornit.Cap.ToString("00000"));
                sb.Append(ControllaCaratteri(datiClieFornit.Citta, 19) + " " + datiClieFornit.Provincia);
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                string descrizione = string.Empty;
                // "SALDO FT. N. " for TipoSaldo "S", otherwise "IN CONTO FT. N. ". Document
                // numbers are appended with no separator, so documents 12 and 15 give "SALDO FT.
                // N. 1215", later cut to 80 columns.
                if (record.TipoSaldo == "S") descrizione = "SALDO FT. N. "; else descrizione = "IN CONTO FT. N. ";
                foreach (Scadenze scadenza in record.ListaScadenze)
                {
                    descrizione += scadenza.NumeroDocumento.Trim();
                }
                sb = new StringBuilder();
                // Record 50: the description in 80 columns, 10 spaces and the debtor's tax code or
                // VAT number.
                sb.Append(" 50");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append(ControllaCaratteri(descrizione, 80));
                sb.Append("".PadRight(10));
                if (!string.IsNullOrEmpty(datiClieFornit.CodiceFiscale)) sb.Append(datiClieFornit.CodiceFiscale);
                else sb.Append(datiClieFornit.PartitaIva);
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                sb = new StringBuilder();
                // Record 51: the bill number in ten digits and the name stored on the bill in 20
                // columns. .Value throws when NumeroEffetto is null.
                sb.Append(" 51");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append(record.NumeroEffetto.Value.ToString("0000000000"));
                sb.Append(ControllaCaratteri(record.RagionprineVane, 20));
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                sb = new StringBuilder();
                // Record 70: 90 spaces and a "1" after the record number.
                sb.Append(" 70");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append("".PadRight(90));
                sb.Append("1");
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
            }
            sb = new StringBuilder();
            // Trailer: the same opening fields as the header, then the count of bills, the total
            // in cents, fifteen zeros and the total number of records.
            sb.Append(" EF");
            sb.Append(AziendaCorrente.CodiceSia);
            sb.Append(abivendita);
            sb.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
            sb.Append(ControllaCaratteri(nomefile, 20));
            sb.Append("      ");
            sb.Append(contarecord.ToString("0000000"));
            // The total in cents over 15 digits: bills of 100.00 and 50.50 give 000000000015050.
            sb.Append(totaleimporti.ToString("000000000000000"));
            sb.Append("000000000000000");
            // Each bill writes seven records (14, 20, 30, 40, 50, 51 and 70), and the file adds
            // the header and the trailer, so two bills give 16.
            int totalerecord = (7 * contarecord) + 2;
            sb.Append(totalerecord.ToString("0000000"));
            sb.Append("".PadRight(24));
            sb.Append("E");
            sb.Append("".PadRight(120 - sb.Length));
            sw.WriteLine(sb);
        }
        /// <summary>
        /// Follows the same flow as CreaRiba, but for the fixed-width RID layout, writing the
        /// records inline. It uses its own counter, folder and .rid extension.
        /// </summary>
        internal void CreaRid()
        {
            AnagraficaStampe aziendastampa;
            aziendastampa = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Conticorrenti contocorrente;
            contocorrente = ListaIban.First(x => x.Id == DistintaCorrente.BancaPresentazione);
            string abivendita = contocorrente.Iban.Substring(5, 5);
            string cabvendita = contocorrente.Iban.Substring(10, 5);
            string conto = contocorrente.Iban.Substring(15, 12);

            // Draws on the "RID" counter, the same series that CreaRidXsd uses.
            int numerofile = Varie.GetNumerazione("RID", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, DistintaCorrente.DataStampa.Value.Year, 0, "", true);
            string dirsalvataggio = Varie.SceltaDirectory(@"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Rid");
            if (string.IsNullOrEmpty(dirsalvataggio)) return;
            try
            {
                if (!Directory.Exists(dirsalvataggio)) Directory.CreateDirectory(dirsalvataggio);
                string pathfilesalvataggio = dirsalvataggio + "\\";
                string nomefile = AziendaCorrente.CodiceSia
                    + DistintaCorrente.DataStampa.Value.Year.ToString("0000")
                    + numerofile.ToString("000000")
                    + ".rid";
                pathfilesalvataggio += nomefile;
                if (File.Exists(pathfilesalvataggio)) File.Delete(pathfilesalvataggio);
                using var sw = new StreamWriter(pathfilesalvataggio, true);
                //Intestazione ricevente.
                StringBuilder sb = new StringBuilder();
                // The header differs from the RIBA one only in its " IR" code.
                sb.Append(" IR");
                sb.Append(AziendaCorrente.CodiceSia);
                sb.Append(abivendita);
                sb.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
                sb.Append(ControllaCaratteri(nomefile, 20));
                sb.Append("".PadLeft(74));
                sb.Append("E ");
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
                int contarecord = 0;
                decimal totaleimporti = 0;
                foreach (Effetti record in DistintaCorrente.ListaEffetti)
                {
                    ClientiFornitori datiClieFornit;
                    datiClieFornit = ListaClientiFornitori.First(x => x.Id == record.IdCliente);
                    //Visualizzazione dati banche appoggio
                    Filiali datiBancaAppoggio = new Filiali();
                    // The branch lookup here calls RicercaBancheProvider directly, not the
                    // CercaFiliale delegate.
                    if (record.BancaAppoggio.Substring(0, 5) == "BANCA")
                        datiBancaAppoggio = RicercaBancheProvider.GetFiliale(record.BancaAppoggio.Substring(5));
                    else
                        datiBancaAppoggio = RicercaBancheProvider.GetFiliale(record.BancaAppoggio);
                    //Creo ora il record di tipo Creditore, con tutte le sue variabili
                    contarecord++;
                    sb = new StringBuilder();
                    // Record 10 has the same layout as RIBA record 14 up to the debtor bank, with
                    // its own fixed code.
                    sb.Append(" 10");
                    sb.Append(contarecord.ToString("0000000"));
                    sb.Append("".PadLeft(12));
                    //Una sottostring che contiene la data di scadenza della ricevuta
                    // di pagamento da quella di creazione del file RIBA
                    sb.Append(record.DataScadenza.Day.ToString("00") + record.DataScadenza.Month.ToString("00") + record.DataScadenza.Year.ToString().Substring(2, 2));
                    sb.Append("50000");
                    // L' importo della ricevuta e' un campo che non supera i 13 caratteri alfanumerici
                    int importoeffetto = (int)FunzioniNumeriche.Arrotonda(record.ImportoEffetto * 100, 0);
                    totaleimporti += importoeffetto;
                    sb.Append(importoeffetto.ToString("0000000000000"));
                    sb.Append("-");
                    sb.Append(abivendita);
                    sb.Append(cabvendita);
                    sb.Append(conto);
                    //Una sottostringa che identifichi i codici ABI e CAB dell'effetto RIBA
                    sb.Append(datiBancaAppoggio.Abi);
                    sb.Append(datiBancaAppoggio.Cab);
                    sb.Append("".PadLeft(12));
                    sb.Append(AziendaCorrente.CodiceSia);
                    // The debtor's RID type in one column, then the customer code left-aligned in
                    // 16 columns.
                    sb.Append(ControllaCaratteri(datiClieFornit.TipologiaRid, 1));
                    sb.Append(ControllaCaratteri(datiClieFornit.Codice.ToString(), 16));
                    sb.Append("      ");
                    sb.Append("E");
                    sb.Append("".PadRight(120 - sb.Length));
                    sw.WriteLine(sb);
                    sb = new StringBuilder();
                    sb.Append(" 20");
                    sb.Append(contarecord.ToString("0000000"));
                    // Record 20 gives the company name and locality 30 columns each.
                    sb.Append(ControllaCaratteri(AziendaCorrente.RagionprineVane, 30));
                    sb.Append(ControllaCaratteri(aziendastampa.Localita, 30));
                    sb.Append("".PadRight(120 - sb.Length));
                    sw.WriteLine(sb);
                    sb = new StringBuilder();
                    sb.Append(" 30");
                    sb.Append(contarecord.ToString("0000000"));
                    sb.Append(ControllaCaratteri(datiClieFornit.RagionprineVane, 30));
                    sb.Append("".PadLeft(30));
                    if (!string.IsNullOrEmpty(datiClieFornit.CodiceFiscale)) sb.Append(datiClieFornit.CodiceFiscale);
                    else sb.Append(datiClieFornit.PartitaIva);
                    sb.Append("".PadRight(120 - sb.Length));
                    sw.WriteLine(sb);
                    sb = new StringBuilder();
                    sb.Append(" 40");
                    sb.Append(contarecord.ToString("0000000"));
                    if (datiClieFornit.swIndirizzoRibaResidenza == true)
                        sb.Append(ControllaCaratteri(datiClieFornit.IndirizzoDomicilio, 30));
                    else
                        sb.Append(ControllaCaratteri(datiClieFornit.IndirizzoLegale, 30));
                    sb.Append(datiClieFornit.Cap.ToString("00000"));
                    sb.Append(ControllaCaratteri(datiClieFornit.Citta, 19) + " " + datiClieFornit.Provincia);
                    sb.Append("".PadRight(120 - sb.Length));
                    sw.WriteLine(sb);
                    string descrizione = string.Empty;
                    if (record.TipoSaldo == "S") descrizione = "SALDO FT. N. "; else descrizione = "IN CONTO FT. N. ";
                    foreach (Scadenze scadenza in record.ListaScadenze)
                    {
                        descrizione += scadenza.NumeroDocumento.Trim();
                    }
                    sb = new StringBuilder();
                    sb.Append(" 50");
                    sb.Append(contarecord.ToString("0000000"));
                    // Record 50 is not padded to 120 characters like the others, so bridator length
                    // varies.
                    sb.Append(ControllaCaratteri(descrizione, 90));
                    sw.WriteLine(sb);
                    sb = new StringBuilder();
                    // Record 70 carries only its number and spaces.
                    sb.Append(" 70");
                    sb.Append(contarecord.ToString("0000000"));
                    sb.Append("".PadRight(120 - sb.Length));
                    sw.WriteLine(sb);
                }
                sb = new StringBuilder();
                sb.Append(" EF");
                sb.Append(AziendaCorrente.CodiceSia);
                sb.Append(abivendita);
                sb.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
                sb.Append(ControllaCaratteri(nomefile, 20));
                sb.Append("      ");
                sb.Append(contarecord.ToString("0000000"));
                sb.Append(totaleimporti.ToString("000000000000000"));
                sb.Append("000000000000000");
                // Each bill writes six records (10, 20, 30, 40, 50 and 70), plus the header and
                // trailer, so three bills give 20.
                int totalerecord = (6 * contarecord) + 2;
                sb.Append(totalerecord.ToString("0000000"));
                sb.Append("".PadRight(24));
                sb.Append("E");
                sb.Append("".PadRight(120 - sb.Length));
                sw.WriteLine(sb);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Gathers the company, account and branch data and the target path, then lets one of two
        /// CBIModel layouts build and write the XML file.
        /// </summary>
        internal void CreaRidXsd()
        {
            Anagrafica aziendastampa;
            // The company's print registry record comes first, then the full registry record by
            // its Id. The full record supplies the CUC and SIA codes used in the XML.
            aziendastampa = GestioneAnagraficaProvider.GetAnagraficaStampa(AziendaCorrente.IdAnagrafica);
            Anagrafica aziendagestione;
            aziendagestione = GestioneAnagraficaProvider.GetAnagrafica(aziendastampa.Id);
            Conticorrenti contocorrente;
            contocorrente = ListaIban.First(x => x.Id == DistintaCorrente.BancaPresentazione);
            // The presentation branch is looked up from the whole IBAN, and its ABI becomes the
            // creditor agent's member id.
            Filiali datifilialebanca = RicercaBancheProvider.GetFiliale(contocorrente.Iban);

            int numerofile = Varie.GetNumerazione("RID", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, DistintaCorrente.DataStampa.Value.Year, 0, "", true);
            string dirsalvataggio;
            dirsalvataggio = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + InfoGlobali.DatabaseCorrente + @"\Rid";
            // The default folder is created before the dialog opens so the picker can open there.
            // Each database gets bridator own subfolder.
            if (!Directory.Exists(dirsalvataggio)) Directory.CreateDirectory(dirsalvataggio);
            dirsalvataggio = Varie.SceltaDirectory(dirsalvataggio);
            if (string.IsNullOrEmpty(dirsalvataggio)) return;
            // The folder picked by the user is created if it does not exist.
            if (!Directory.Exists(dirsalvataggio)) Directory.CreateDirectory(dirsalvataggio);
            string pathfilesalvataggio = dirsalvataggio + "\\";
            // Same naming pattern as the text files, with the extension .XML.
            string nomefile = AziendaCorrente.CodiceSia
                + DistintaCorrente.DataStampa.Value.Year.ToString("0000")
                + numerofile.ToString("000000")
                + ".XML";
            pathfilesalvataggio += nomefile;
            if (File.Exists(pathfilesalvataggio)) File.Delete(pathfilesalvataggio);
            // Paracadute al cambio normativa...
            if (System.DateTime.Now.Date < new System.DateTime(2024, 3, 17))
                // Versione 1
                CreaRidXsd000100(DistintaCorrente, aziendagestione, contocorrente, datifilialebanca, pathfilesalvataggio);
            else
                // Versione 2
                CreaRidXsd000101(DistintaCorrente, aziendagestione, contocorrente, datifilialebanca, pathfilesalvataggio);
            // The layout is chosen by comparing today with a fixed switch-over date:
            // CBIModel000100 before it and CBIModel000101 from it on. This message appears in both
            // cases, even after CreaRidXsd000101 has reported validation errors.
            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Builds the older CBI SEPA direct-debit message, one payment instruction per bill, and
        /// serializes it to nomefile.
        /// </summary>
        private void CreaRidXsd000100(Distintaeffetti distintaCorrente, Anagrafica anagraficaazi, Conticorrenti ccazienda, Filiali filialeazienda, string nomefile)
        {
            CBIModel000100.CBISDDReqLogMsg000100 array;
            // Realizzazione struttura file
            array = new CBIModel000100.CBISDDReqLogMsg000100();
            array.GrpHdr = new CBIModel000100.CBIGroupHeader2();
            // Group header: fixed message id, creation time, number of transactions and control
            // sum.
            array.GrpHdr.MsgId = "Richiesta di incasso";
            array.GrpHdr.CreDtTm = DateTime.Now;
            array.GrpHdr.NbOfTxs = distintaCorrente.ListaEffetti.Count().ToString();
            // CtrlSum is the plain decimal sum, not cents: bills of 100.00 and 50.50 give 150.50,
            // with NbOfTxs "2".
            array.GrpHdr.CtrlSum = distintaCorrente.ListaEffetti.Sum(x => x.ImportoEffetto);
            array.GrpHdr.InitgPty = new CBIModel000100.CBIPartyIdentification1();
            array.GrpHdr.InitgPty.Nm = AziendaCorrente.RagionprineVane;
            array.GrpHdr.InitgPty.Id = new CBIModel000100.CBIIdType1();
            // A single initiating-party id: the CUC code with issuer "CBI".
            array.GrpHdr.InitgPty.Id.OrgId = new CBIModel000100.CBIGenericIdentification1[1];
            array.GrpHdr.InitgPty.Id.OrgId[0] = new CBIModel000100.CBIGenericIdentification1();
            array.GrpHdr.InitgPty.Id.OrgId[0].Id = anagraficaazi.CodiceCuc;
            array.GrpHdr.InitgPty.Id.OrgId[0].Issr = "CBI";
            //
            int nriga;
            nriga = 0;
            // The array is sized from the bill count, and nriga fills it in the order of the
            // slip's bills.
            array.PmtInf = new CBIModel000100.PaymentInstructionInformation2[distintaCorrente.ListaEffetti.Count()];
            foreach (Effetti record in distintaCorrente.ListaEffetti)
            {
                ClientiFornitori cliforriga = ListaClientiFornitori.First(x => x.Id == record.IdCliente);
                Filiali datiBancaAppoggio = new Filiali();
                if (record.BancaAppoggio.Substring(0, 5) == "BANCA")
                    datiBancaAppoggio = RicercaBancheProvider.GetFiliale(record.BancaAppoggio.Substring(5));
                else
                    datiBancaAppoggio = RicercaBancheProvider.GetFiliale(record.BancaAppoggio);
                array.PmtInf[nriga] = new CBIModel000100.PaymentInstructionInformation2();
                // Readable instruction id, for example "Distinta 15 - Effetto nr. 3".
                array.PmtInf[nriga].PmtInfId = "Distinta " + distintaCorrente.NumeroDistinta.ToString().Trim() + " - Effetto nr. " + record.NumeroEffetto.ToString().Trim();
                array.PmtInf[nriga].PmtMtd = CBIModel000100.PaymentMethod2Code.DD;
                array.PmtInf[nriga].PmtTpInf = new CBIModel000100.CBIPaymentTypeInformation2_1();
                array.PmtInf[nriga].PmtTpInf.SvcLvl = new CBIModel000100.CBIServiceLevel3Choice();
                array.PmtInf[nriga].PmtTpInf.SvcLvl.Cd = CBIModel000100.CBIServiceLevel2Code.SEPA;
                array.PmtInf[nriga].PmtTpInf.LclInstrm = new CBIModel000100.LocalInstrument1Choice();
                // The local instrument code comes from the DGMagazzino settings.
                array.PmtInf[nriga].PmtTpInf.LclInstrm.Cd = DGMagazzino.SchemaRid;
                // The bill's own debit sequence type takes priority over the default in
                // DGMagazzino. Enum.Parse needs the exact name of a SequenceType1Code member and
                // throws otherwise; this method does not catch it.
                if (!string.IsNullOrEmpty(record.TipologiaAddebitoRid))
                    array.PmtInf[nriga].PmtTpInf.SeqTp = (CBIModel000100.SequenceType1Code)Enum.Parse(typeof(CBIModel000100.SequenceType1Code), record.TipologiaAddebitoRid);
                else
                    array.PmtInf[nriga].PmtTpInf.SeqTp = (CBIModel000100.SequenceType1Code)Enum.Parse(typeof(CBIModel000100.SequenceType1Code), DGMagazzino.TipologiaAddebitoRid);
                // The requested collection date is the bill's due date, without time.
                array.PmtInf[nriga].ReqdColltnDt = record.DataScadenza.Date;
                array.PmtInf[nriga].Cdtr = new CBIModel000100.CBIPartyIdentification3();
                array.PmtInf[nriga].Cdtr.Nm = AziendaCorrente.RagionprineVane;
                array.PmtInf[nriga].CdtrAcct = new CBIModel000100.CBICashAccount7();
                array.PmtInf[nriga].CdtrAcct.Id = new CBIModel000100.AccountIdentification3Choice();
                array.PmtInf[nriga].CdtrAcct.Id.IBAN = ccazienda.Iban;
                array.PmtInf[nriga].CdtrAgt = new CBIModel000100.CBIBranchAndFinancialInstitutionIdentification1();
                array.PmtInf[nriga].CdtrAgt.FinInstnId = new CBIModel000100.CBIFinancialInstitutionIdentification1();
                array.PmtInf[nriga].CdtrAgt.FinInstnId.ClrSysMmbId = new CBIModel000100.CBIClearingSystemMemberIdentification1();
                // The member id is the presentation branch's ABI in five digits.
                array.PmtInf[nriga].CdtrAgt.FinInstnId.ClrSysMmbId.MmbId = filialeazienda.Abi.ToString("00000");
                //
                array.PmtInf[nriga].DrctDbtTxInf = new CBIModel000100.DirectDebitTransactionInformation1[1];
                array.PmtInf[nriga].DrctDbtTxInf[0] = new CBIModel000100.DirectDebitTransactionInformation1();
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId = new CBIModel000100.CBIPaymentIdentification1();
                // The print date as a short date string in the current culture, a dash, and the
                // slip number in six digits.
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId.InstrId = distintaCorrente.DataStampa.Value.ToShortDateString() + "-" + distintaCorrente.NumeroDistinta.ToString("000000");
                // Joins with dashes the trimmed SIA code, the print date with slashes turned into
                // underscores, and the bill's slip number and bill number, six digits each.
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId.EndToEndId = AziendaCorrente.CodiceSia.Trim() + "-" + distintaCorrente.DataStampa.Value.ToShortDateString().Replace("/", "_") + "-" + record.NumeroDistinta.ToString("000000") + "-" + record.NumeroEffetto.Value.ToString("000000");
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt = new CBIModel000100.ActiveOrHistoricCurrencyAndAmount();
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt.Ccy = "EUR";
                // The amount stays in decimal euros, not cents.
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt.Value = record.ImportoEffetto;
                //
                // dati debitore
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx = new CBIModel000100.DirectDebitTransaction1();
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf = new CBIModel000100.MandateRelatedInformation1();
                // The mandate id and signature date come from the customer. .Value throws when no
                // signature date is stored.
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.MndtId = cliforriga.MandatoRid;
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.DtOfSgntr = cliforriga.SottoscrizioneMandatoRid.Value;
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.AmdmntInd = false;
                // XmlSerializer writes an optional value-type element only when its matching
                // Specified property is true, so AmdmntInd is emitted because of this line.
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.AmdmntIndSpecified = true;
                // The debtor agent is written only when the customer has a BIC.
                if (!string.IsNullOrEmpty(cliforriga.Bic))
                {
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt = new CBIModel000100.CBIBranchAndFinancialInstitutionIdentification3();
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt.FinInstnId = new CBIModel000100.CBIFinancialInstitutionIdentification5Choice();
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt.FinInstnId.BIC = cliforriga.Bic;
                }
                array.PmtInf[nriga].DrctDbtTxInf[0].Dbtr = new CBIModel000100.CBIPartyIdentification4();
                array.PmtInf[nriga].DrctDbtTxInf[0].Dbtr.Nm = cliforriga.RagionprineVane;
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct = new CBIModel000100.CBICashAccount7();
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct.Id = new CBIModel000100.AccountIdentification3Choice();
                // The debtor IBAN is BancaAppoggio exactly as stored, including any "BANCA"
                // prefix.
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct.Id.IBAN = record.BancaAppoggio;
                //
                array.PmtInf[nriga].CdtrSchmeId = new CBIModel000100.CBIPartyIdentification2();
                array.PmtInf[nriga].CdtrSchmeId.Nm = AziendaCorrente.RagionprineVane;
                array.PmtInf[nriga].CdtrSchmeId.Id = new CBIModel000100.CBIParty4Choice();
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId = new CBIModel000100.CBIPersonIdentification2();
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId.Othr = new CBIModel000100.CBIGenericIdentification2();
                string codicefiscale;
                codicefiscale = string.Empty;
                // Builds the 16-character base for the creditor id. An 11-character VAT number
                // gets five leading zeros, a 16-character value is used as it is, and any other
                // length leaves it empty before CalcoloCinRid.
                if (AziendaCorrente.PartitaIva.Length == 11) codicefiscale += "00000" + AziendaCorrente.PartitaIva;
                if (AziendaCorrente.PartitaIva.Length == 16) codicefiscale += AziendaCorrente.PartitaIva;
                string cincreditoreid;
                cincreditoreid = Varie.CalcoloCinRid(codicefiscale);
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId.Othr.Id = cincreditoreid;//Id creditore: CIN + CodFis/p.iva
                nriga++;
            }
            // The writer is opened with append false, so an existing file is overwritten.
            var serializer = new System.Xml.Serialization.XmlSerializer(array.GetType());
            System.IO.StreamWriter myWriter;
            myWriter = new System.IO.StreamWriter(nomefile, false);
            serializer.Serialize(myWriter, array);
            myWriter.Close();
        }

        /// <summary>
        /// Same structure as CreaRidXsd000100, with these differences: a second initiating-party
        /// id, postal addresses for creditor and debtor, a creditor organisation id, the SLEV
        /// charge bearer, BICFI in place of BIC, and a schema check of the written file.
        /// </summary>
        private void CreaRidXsd000101(Distintaeffetti distintaCorrente, Anagrafica anagraficaazi, Conticorrenti ccazienda, Filiali filialeazienda, string nomefile)
        {
            CBIModel000101.CBISDDReqLogMsg000101 array;
            // Realizzazione struttura file
            array = new CBIModel000101.CBISDDReqLogMsg000101();
            array.GrpHdr = new CBIModel000101.CBIGroupHeader2();
            array.GrpHdr.MsgId = "Richiesta di incasso";
            array.GrpHdr.CreDtTm = DateTime.Now;
            array.GrpHdr.NbOfTxs = distintaCorrente.ListaEffetti.Count().ToString();
            array.GrpHdr.CtrlSum = distintaCorrente.ListaEffetti.Sum(x => x.ImportoEffetto);
            array.GrpHdr.InitgPty = new CBIModel000101.CBIPartyIdentification1();
            array.GrpHdr.InitgPty.Nm = AziendaCorrente.RagionprineVane;
            array.GrpHdr.InitgPty.Id = new CBIModel000101.CBIIdType1();
            // Two initiating-party ids: the CUC code with issuer "CBI" and the SIA code with
            // issuer "SIA".
            array.GrpHdr.InitgPty.Id.OrgId = new CBIModel000101.CBIGenericIdentification1[2];
            array.GrpHdr.InitgPty.Id.OrgId[0] = new CBIModel000101.CBIGenericIdentification1();
            array.GrpHdr.InitgPty.Id.OrgId[0].Id = anagraficaazi.CodiceCuc;
            array.GrpHdr.InitgPty.Id.OrgId[0].Issr = "CBI";
            array.GrpHdr.InitgPty.Id.OrgId[1] = new CBIModel000101.CBIGenericIdentification1();
            array.GrpHdr.InitgPty.Id.OrgId[1].Id = anagraficaazi.CodiceSia;
            array.GrpHdr.InitgPty.Id.OrgId[1].Issr = "SIA";
            //
            int nriga;
            nriga = 0;
            // Every postal address in this message is typed with the ADDR code.
            var idente = CBIModel000101.AddressType2Code.ADDR;
            array.PmtInf = new CBIModel000101.PaymentInstructionInformation2[distintaCorrente.ListaEffetti.Count()];
            foreach (Effetti record in distintaCorrente.ListaEffetti)
            {
                ClientiFornitori cliforriga = ListaClientiFornitori.First(x => x.Id == record.IdCliente);
                Filiali datiBancaAppoggio = new Filiali();
                // This layout looks branches up through the CercaFiliale delegate.
                if (record.BancaAppoggio.Substring(0, 5) == "BANCA")
                    datiBancaAppoggio = CercaFiliale(record.BancaAppoggio.Substring(5));
                else
                    datiBancaAppoggio = CercaFiliale(record.BancaAppoggio);
                array.PmtInf[nriga] = new CBIModel000101.PaymentInstructionInformation2();
                array.PmtInf[nriga].PmtInfId = "Distinta " + distintaCorrente.NumeroDistinta.ToString().Trim() + " - Effetto nr. " + record.NumeroEffetto.ToString().Trim();
                array.PmtInf[nriga].PmtMtd = CBIModel000101.PaymentMethod2Code.DD;
                array.PmtInf[nriga].PmtTpInf = new CBIModel000101.CBIPaymentTypeInformation2_1();
                array.PmtInf[nriga].PmtTpInf.SvcLvl = new CBIModel000101.CBIServiceLevel3Choice();
                array.PmtInf[nriga].PmtTpInf.SvcLvl.Cd = CBIModel000101.CBIServiceLevel2Code.SEPA;
                array.PmtInf[nriga].PmtTpInf.LclInstrm = new CBIModel000101.LocalInstrument1Choice();
                array.PmtInf[nriga].PmtTpInf.LclInstrm.Cd = DGMagazzino.SchemaRid;
                if (!string.IsNullOrEmpty(record.TipologiaAddebitoRid))
                    array.PmtInf[nriga].PmtTpInf.SeqTp = (CBIModel000101.SequenceType1Code)Enum.Parse(typeof(CBIModel000101.SequenceType1Code), record.TipologiaAddebitoRid);
                else
                    array.PmtInf[nriga].PmtTpInf.SeqTp = (CBIModel000101.SequenceType1Code)Enum.Parse(typeof(CBIModel000101.SequenceType1Code), DGMagazzino.TipologiaAddebitoRid);
                array.PmtInf[nriga].ReqdColltnDt = record.DataScadenza.Date;
                //************
                AnagraficaStampe aziendastampa;
                // The company's print registry is read again for every bill. It supplies the
                // creditor's street, postcode, town, province and ISO country code.
                aziendastampa = CercaAnagrafica(AziendaCorrente.IdAnagrafica);
                // CREDITOR First
                array.PmtInf[nriga].Cdtr = new CBIModel000101.CBIPartyIdentification3()
                {
                    Nm = AziendaCorrente.RagionprineVane,
                    PstlAdr = new CBIModel000101.CBIPostalAddress24()
                    {
                        AdrTp = new CBIModel000101.AddressType3Choice()
                        {
                            Item = idente
                        },
                        AdrLine = new string[] { aziendastampa.Indirizzo },
                        PstCd = aziendastampa.Cap.ToString(),
                        TwnNm = aziendastampa.Citta,
                        CtrySubDvsn = aziendastampa.Provincia,
                        Ctry = aziendastampa.CodiceISO2
                    }
                };
                // The creditor is also identified as an organisation by its SIA code.
                array.PmtInf[nriga].Cdtr.Id = new CBIModel000101.CBIParty1Choice();
                var addressIdfir = new CBIModel000101.CBIOrganisationIdentification2()
                {
                    Othr = new CBIModel000101.CBIGenericIdentification1()
                    {
                        Id = anagraficaazi.CodiceSia,
                        Issr = "SIA"
                    }
                };
                array.PmtInf[nriga].Cdtr.Id.Item = addressIdfir;
                array.PmtInf[nriga].CdtrAcct = new CBIModel000101.CBICashAccount7();
                array.PmtInf[nriga].CdtrAcct.Id = new CBIModel000101.AccountIdentification3Choice();
                array.PmtInf[nriga].CdtrAcct.Id.IBAN = ccazienda.Iban;
                array.PmtInf[nriga].CdtrAgt = new CBIModel000101.CBIBranchAndFinancialInstitutionIdentification1();
                array.PmtInf[nriga].CdtrAgt.FinInstnId = new CBIModel000101.CBIFinancialInstitutionIdentification1();
                array.PmtInf[nriga].CdtrAgt.FinInstnId.ClrSysMmbId = new CBIModel000101.CBIClearingSystemMemberIdentification1();
                array.PmtInf[nriga].CdtrAgt.FinInstnId.ClrSysMmbId.MmbId = filialeazienda.Abi.ToString("00000");
                //
                array.PmtInf[nriga].DrctDbtTxInf = new CBIModel000101.DirectDebitTransactionInformation1[1];
                array.PmtInf[nriga].DrctDbtTxInf[0] = new CBIModel000101.DirectDebitTransactionInformation1();
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId = new CBIModel000101.CBIPaymentIdentification1();
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId.InstrId = distintaCorrente.DataStampa.Value.ToShortDateString() + "-" + distintaCorrente.NumeroDistinta.ToString("000000");
                array.PmtInf[nriga].DrctDbtTxInf[0].PmtId.EndToEndId = AziendaCorrente.CodiceSia.Trim() + "-" + distintaCorrente.DataStampa.Value.ToShortDateString().Replace("/", "_") + "-" + record.NumeroDistinta.ToString("000000") + "-" + record.NumeroEffetto.Value.ToString("000000");
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt = new CBIModel000101.ActiveOrHistoricCurrencyAndAmount();
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt.Ccy = "EUR";
                array.PmtInf[nriga].DrctDbtTxInf[0].InstdAmt.Value = record.ImportoEffetto;
                // The charge bearer SLEV is emitted only because ChrgBrSpecified is set to true.
                array.PmtInf[nriga].DrctDbtTxInf[0].ChrgBr = CBIModel000101.CBIChargeBearerTypeCode.SLEV;
                array.PmtInf[nriga].DrctDbtTxInf[0].ChrgBrSpecified = true;
                //
                // dati debitore
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx = new CBIModel000101.DirectDebitTransaction1();
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf = new CBIModel000101.MandateRelatedInformation1();
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.MndtId = cliforriga.MandatoRid;
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.DtOfSgntr = cliforriga.SottoscrizioneMandatoRid.Value;
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.AmdmntInd = false;
                array.PmtInf[nriga].DrctDbtTxInf[0].DrctDbtTx.MndtRltdInf.AmdmntIndSpecified = true;
                // The debtor agent is written only when a BIC exists, here as BICFI. The debtor
                // address that follows always uses the legal address, unlike RIBA record 40, which
                // can use the domicile.
                if (!string.IsNullOrEmpty(cliforriga.Bic))
                {
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt = new CBIModel000101.CBIBranchAndFinancialInstitutionIdentification3();
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt.FinInstnId = new CBIModel000101.CBIFinancialInstitutionIdentification5Choice();
                    array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAgt.FinInstnId.BICFI = cliforriga.Bic;
                }
                //**** Indirizzo del Debitore
                array.PmtInf[nriga].DrctDbtTxInf[0].Dbtr = new CBIModel000101.CBIPartyIdentification4()
                {
                    Nm = cliforriga.RagionprineVane,
                    PstlAdr = new CBIModel000101.CBIPostalAddress24()
                    {
                        AdrTp = new CBIModel000101.AddressType3Choice()
                        {
                            Item = idente
                        },
                        AdrLine = new string[] { cliforriga.IndirizzoLegale },
                        PstCd = cliforriga.Cap.ToString(),
                        TwnNm = cliforriga.Citta,
                        CtrySubDvsn = cliforriga.Provincia,
                        Ctry = cliforriga.CodiceISO2
                    }
                };
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct = new CBIModel000101.CBICashAccount7();
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct.Id = new CBIModel000101.AccountIdentification3Choice();
                array.PmtInf[nriga].DrctDbtTxInf[0].DbtrAcct.Id.IBAN = record.BancaAppoggio;
                //
                array.PmtInf[nriga].CdtrSchmeId = new CBIModel000101.CBIPartyIdentification2();
                array.PmtInf[nriga].CdtrSchmeId.Nm = AziendaCorrente.RagionprineVane;
                array.PmtInf[nriga].CdtrSchmeId.Id = new CBIModel000101.CBIParty4Choice();
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId = new CBIModel000101.CBIPersonIdentification2();
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId.Othr = new CBIModel000101.CBIGenericIdentification2();
                string codicefiscale;
                codicefiscale = string.Empty;
                if (AziendaCorrente.PartitaIva.Length == 11) codicefiscale += "00000" + AziendaCorrente.PartitaIva;
                if (AziendaCorrente.PartitaIva.Length == 16) codicefiscale += AziendaCorrente.PartitaIva;
                string cincreditoreid;
                cincreditoreid = Varie.CalcoloCinRid(codicefiscale);
                array.PmtInf[nriga].CdtrSchmeId.Id.PrvtId.Othr.Id = cincreditoreid;//Id creditore: CIN + CodFis/p.iva
                nriga++;
            }
            // The file is written and closed first, so the schema check below reads the complete
            // file.
            var serializer = new System.Xml.Serialization.XmlSerializer(array.GetType());
            System.IO.StreamWriter myWriter;
            myWriter = new System.IO.StreamWriter(nomefile, false);
            serializer.Serialize(myWriter, array);
            myWriter.Close();
            var assembly = Assembly.GetAssembly(typeof(EstrazioneEffettiVVM));
            // The schema is embedded in this assembly. GetManifestResourceStream returns null when
            // the resource name does not match.
            var stream = assembly.GetManifestResourceStream("EstrazioneEffetti.XSD.CBISDDReqLogMsg.00.01.01.xsd");
            var serializerXSD = new System.Xml.Serialization.XmlSerializer(typeof(System.Xml.Schema.XmlSchema));
            var schema = (System.Xml.Schema.XmlSchema)serializerXSD.Deserialize(stream);
            // ValidatoreXML keeps its result in IsValid and ErroriXML. An invalid file stays on
            // disk and is only reported.
            ValidatoreXML.Valida(nomefile, schema);
            if (!ValidatoreXML.IsValid)
                // Errori di validazione
                MessageBox.Show("Errore validazione : " + ValidatoreXML.ErroriXML, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }
        /// <summary>
        /// Flips the swDistinteVecchie flag of the selected slip, saves the slip, and reloads the
        /// list with the current filters.
        /// </summary>
        internal void DistintaFittizia(object distintaselezionato)
        {
            ContoCorrente = new Conticorrenti();
            DistintaCorrente = (Distintaeffetti)distintaselezionato;
            if (DistintaCorrente.swDistinteVecchie == true)
                DistintaCorrente.swDistinteVecchie = false;
            else
                DistintaCorrente.swDistinteVecchie = true;
            LibreriaMagazzino.Effetti.AggiornaDistinta(DistintaCorrente);
            LeggiDistinte();
        }

        internal void AggiornaCastelletto()
        {
            // Saves the castelletto values of the account being edited.
            provider.AggiornaCastelletto(ContoCorrente);
        }

        internal void ModificaCastelletto()
        {
            // Selects the account of the filter bank for editing. First throws when the filter is
            // 0 or not in ListaIban.
            ContoCorrente = ListaIban.First(x => x.Id == BancaPresentazioneFiltro);
        }


        /// <summary>
        ///  internal void Stampa()
        ///  Avvio procedura di stampa     
        /// </summary>
        internal void Stampa()
        {
            // Builds the print rows off the UI thread, and FineStampaDistinta opens the report.
            System.ComponentModel.BackgroundWorker v_Thread = new System.ComponentModel.BackgroundWorker();
            v_Thread.DoWork += InizioStampaDistinta;
            v_Thread.RunWorkerCompleted += FineStampaDistinta;
            v_Thread.RunWorkerAsync();
        }
        private void InizioStampaDistinta(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            swClcStampa = false;
            // Both print lists are rebuilt from scratch on every print.
            ListaStampa = new ObservableCollection<StampaDistinta>();
            ListaStampaDocumenti = new ObservableCollection<StampaDistintaDocumenti>();
            int conta = 0;
            Filiali banca = new Filiali();
            foreach (Effetti item in ListaEffetti)
            {
                // Only bills flagged with Scelta are printed.
                if (item.Scelta == true)
                {
                    ClientiFornitori clifor = ListaClientiFornitori.First(x => x.Id == item.IdCliente);
                    // Reset for each bill, so a bill without a bank does not inherit the previous
                    // bill's branch.
                    banca = null;
                    if (!string.IsNullOrEmpty(item.BancaAppoggio))
                    {
                        if (item.BancaAppoggio.Substring(0, 5) == "BANCA") banca = RicercaBancheProvider.GetFiliale(item.BancaAppoggio.Substring(5));
                        else banca = RicercaBancheProvider.GetFiliale(item.BancaAppoggio);
                    }

                    StampaDistinta stampa = new StampaDistinta();
                    conta++;
                    // Ordine is the bill's position among the flagged bills. It is the key that
                    // ties each document row to its bill row.
                    stampa.Ordine = conta;
                    stampa.NumeroEffetto = (int)item.NumeroEffetto;
                    stampa.DataScadenza = item.DataScadenza;
                    stampa.TipoEffetto = item.TipoEffetto;
                    stampa.RagionprineVane = clifor.RagionprineVane;
                    stampa.Indirizzo = clifor.IndirizzoLegale;
                    stampa.Localita = clifor.Localita;
                    stampa.PartitaIva = clifor.PartitaIva;
                    // The bank columns stay empty when no branch was found.
                    if (banca != null)
                    {
                        stampa.DescrizioneBanca = banca.Banca.Descrizione.Trim() + " " + banca.Filiale.Trim();
                        stampa.Abi = banca.Abi.ToString("00000");
                        stampa.Cab = banca.Cab.ToString("00000");
                    }
                    stampa.ImportoEffetto = item.ImportoEffetto;
                    ListaStampa.Add(stampa);
                    //I perticolari.
                    foreach (Scadenze scad in item.ListaScadenze.Where(x => x.IdEffetto == item.Id))
                    {
                        // Only due items whose IdEffetto matches this bill become document rows.
                        StampaDistintaDocumenti stamp = new StampaDistintaDocumenti();
                        stamp.Ordine = conta;
                        stamp.DataDocumento = scad.DataDocumento;
                        stamp.NumeroDocumento = scad.NumeroDocumento;
                        stamp.ImportoScadenza = scad.ImportoScadenza;
                        ListaStampaDocumenti.Add(stamp);
                    }
                }
            }
            //
            //Controlliamo adesso l'ordinamento delle stampe
            ListaStampa = new ObservableCollection<StampaDistinta>(ListaStampa.OrderBy(d => d.DataScadenza).ThenBy(o => o.Ordine));
            // The bill rows were sorted just above by due date and then Ordine. Document rows are
            // grouped by Ordine, then sorted by date and number, so the link between the two lists
            // survives any reordering.
            ListaStampaDocumenti = new ObservableCollection<StampaDistintaDocumenti>(ListaStampaDocumenti.OrderBy(o => o.Ordine).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
        }
        private void FineStampaDistinta(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // A worker exception is rethrown here, so no report opens and swClcStampa stays
                // false.
                throw e.Error;
            }
            Filiali fil;
            AnagraficaStampe anagfiliale = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Conticorrenti contocorrente;
            // The bank in the heading comes from BancaPresentazioneFiltro, which StampaDistinta
            // restores for a reopened slip. A missing account gives null here, and the .Iban
            // access then throws.
            contocorrente = ListaIban.FirstOrDefault(x => x.Id == BancaPresentazioneFiltro);
            fil = RicercaBancheProvider.GetFiliale(contocorrente.Iban);
            //Stampiamo
            List<Main.ParametriReport> listaparam = new List<Main.ParametriReport>();
            Main.ParametriReport param = new Main.ParametriReport();
            // Name and value pairs passed to the report for its heading: company, presentation
            // bank, slip number, date and collection type.
            param.Nome = "RagionprineVaneAzienda";
            param.Valore = AziendaCorrente.RagionprineVane;
            listaparam.Add(param);
            Main.ParametriReport param1 = new Main.ParametriReport();
            param1.Nome = "IndirizzoAzienda";
            param1.Valore = anagfiliale.Indirizzo;
            listaparam.Add(param1);
            Main.ParametriReport param2 = new Main.ParametriReport();
            param2.Nome = "LocalitaAzienda";
            param2.Valore = anagfiliale.Localita;
            listaparam.Add(param2);
            Main.ParametriReport param3 = new Main.ParametriReport();
            param3.Nome = "BancaPresentazione";
            param3.Valore = fil.Banca.Descrizione.Trim() + " " + fil.Filiale.Trim();
            listaparam.Add(param3);
            Main.ParametriReport param7 = new Main.ParametriReport();
            param7.Nome = "IndirizzoBancaPresentazione";
            param7.Valore = fil.Indirizzo;
            listaparam.Add(param7);
            Main.ParametriReport param8 = new Main.ParametriReport();
            param8.Nome = "LocalitaBancaPresentazione";
            param8.Valore = fil.Localita;
            listaparam.Add(param8);
            Main.ParametriReport param4 = new Main.ParametriReport();
            param4.Nome = "NumeroDistinta";
            // "#####0" prints the number with no leading zeros and at least one digit, so 15 stays
            // 15.
            param4.Valore = DistintaCorrente.NumeroDistinta.ToString("#####0");
            listaparam.Add(param4);
            Main.ParametriReport param5 = new Main.ParametriReport();
            param5.Nome = "DataStampaDistinta";
            // The print date comes from the screen filter, not from the slip.
            param5.Valore = DataStampaFiltro.ToShortDateString();
            listaparam.Add(param5);
            Main.ParametriReport param6 = new Main.ParametriReport();
            param6.Nome = "TipoPresentazione";
            // First throws if TipoIncassoFiltro is not one of the three codes set in the
            // constructor.
            param6.Valore = ListaTipiIncasso.First(x => x.Codice == TipoIncassoFiltro).Descrizione;
            listaparam.Add(param6);
            //
            Main.ElsatixRepo report = null;
            // The bill rows come first and the document rows second.
            List<object> lis = new List<object>()
            {
                ListaStampa,
                ListaStampaDocumenti
            };
            report = new Main.ElsatixRepo("EstrazioneEffetti", lis, "Distinta.rdlc", listaparam, true, "DistintaDocumenti");
            // The cast would throw on a null value, but StampaDistinta reaches printing only with
            // a non-zero NumeroCopie.
            report.NumeroCopie = (short)NumeroCopie;
            report.Show();
            // Re-enabled only after the report window has been shown.
            swClcStampa = true;
        }
        protected void OnPropertyChanged([CallerMemberName] string propertyName = null)
        {
            // With CallerMemberName, a property setter that calls this method with no argument
            // raises the event under its own name.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
        #region "METODI STATICI"
        ///Serve per stampare il codice su un numero fisso di caratteri
        ///Se e' "nullo" stampa solo spazi
        ///Se e' piu' grande tronca da sinistra
        ///Altrimenti aggiunge spazi a destra
        private string ControllaCaratteri(string valore, int numerocaratteri)
        {
            // Returns exactly numerocaratteri characters. ("ABC", 5) gives "ABC" plus two spaces,
            // ("ABCDEFG", 5) keeps the first five, "ABCDE", and null gives five spaces.
            if (valore == null)
                return "".PadRight(numerocaratteri);
            else if (valore.Length > numerocaratteri)
                return valore.Substring(0, numerocaratteri);
            else
                return valore + "".PadRight(numerocaratteri - valore.Length);
        }
        #endregion

        #region "PAGINE"
        public void EsciPageGestione()
        {
            // Disposes the three commands created in VediPageDistinta. Calling this before that
            // page has been opened would hit null commands.
            CancellaDistintaCommand.Dispose();
            StampaDistintaCommand.Dispose();
            FileDistintaCommand.Dispose();
            // Closes the current page through the shared page stack.
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// public void VediPageDistinta()
        /// Apertura e setting page documenti
        /// </summary>
        public void VediPageDistinta()
        {
            // Clears the account, the slip and the old-slip flag, so the page opens with nothing
            // selected.
            ContoCorrente = new Conticorrenti();
            swDistinteVecchie = false;
            // Hidden, unlike Collapsed, keeps the layout space of the control.
            if (InfoGlobali.LicenzaUso == "9999") swDistinteFittizie = Visibility.Visible; else swDistinteFittizie = Visibility.Hidden;
            DistintaCorrente = new Distintaeffetti();
            //
            AggiornaDistintaCommand = new DelegateCommand(o => AggiornaDistinta(), o => AbilitaCancellaAggiornaDistintaCommand());
            CancellaDistintaCommand = new DelegateCommand(o => CancellaDistinta(), o => AbilitaCancellaAggiornaDistintaCommand());
            StampaDistintaCommand = new DelegateCommand(o => StampaDistinta(), o => AbilitaStampaDistintaCommand());
            FileDistintaCommand = new DelegateCommand(o => CreazioneFile(), o => AbilitaFileDistintaCommand());

            // Opens the slip list page with this instance as its data context.
            InfoPage.VediPage<UCEstrazioneEffettiDistinte>(ListaUC, this);
        }

        public void VediPageCastelletto()
        {
            // The castelletto page shares this instance. ModificaCastelletto and
            // AggiornaCastelletto work on its ContoCorrente.
            InfoPage.VediPage<UCEstrazioneEffettiCastelletto>(ListaUC, this);
        }

        public void EsciPageCastelletto()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion
    }
}
