/*
 * Drives the supplier discount screens: picking a supplier, listing its discount headers, and
 * editing a header with its quantity tiers. The constructor makes sure a current company exists,
 * asking through a dialog when none is set, then loads the lookups and the headers for supplier id
 * 0. AggiungiSconto and ModificaSconto fill ItemCorrenteSconti, set the shared flags NuovoItem and
 * swSconti, and call VediPageGestione, which builds the four commands and shows the management
 * page; EsciPageGestione reloads the list, leaves the page and disposes those commands. Tier
 * methods work on ItemCorrenteScontiDettaglio under the open header.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using ScontiFornitore.DataAccess;
using ScontiFornitore.Model;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Produttori = ScontiFornitore.Model.Produttori;

namespace ScontiFornitore.VVModel
{
    public class ScontiFornitoreVVM : INotifyPropertyChanged
    {
        #region Proprietà

        /// <summary>
        /// Page stack handed to InfoPage when the management page is shown and left.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private DataAccess.ScontiFornitoreProvider provider;

        /// <summary>
        /// These four commands are unset until the first VediPageGestione call and are disposed by
        /// EsciPageGestione, so EsciPageGestione must only follow a VediPageGestione.
        /// </summary>
        public DelegateCommand AggiornaScontoCommand { get; private set; }
        public DelegateCommand CancellaScontoCommand { get; private set; }
        public DelegateCommand NuovoDettaglioCommand { get; private set; }
        public DelegateCommand CancellaDettaglioCommand { get; private set; }
        public event PropertyChangedEventHandler? PropertyChanged;

        public Aziende? AziendaCorrente { get; set; }
        public ObservableCollection<ClientiFornitori> ListaFornitori { get; set; }

        private ClientiFornitori? fornitorecorrente;
        public ClientiFornitori? FornitoreCorrente
        {
            get { return fornitorecorrente; }
            set
            {
                fornitorecorrente = value;
                OnPropertyChanged("FornitoreCorrente");
            }
        }

        private ObservableCollection<Scontimagazzino> listasconti;
        public ObservableCollection<Scontimagazzino> ListaSconti
        {
            get { return listasconti; }
            set
            {
                listasconti = value;
                OnPropertyChanged("ListaSconti");
            }
        }

        private Scontimagazzino? itemcorrentesconti;
        public Scontimagazzino? ItemCorrenteSconti
        {
            get { return itemcorrentesconti; }
            set
            {
                itemcorrentesconti = value;
                OnPropertyChanged("ItemCorrenteSconti");
            }
        }

        private Scontimagazzinosconti? itemcorrentescontidettaglio;
        public Scontimagazzinosconti? ItemCorrenteScontiDettaglio
        {
            get { return itemcorrentescontidettaglio; }
            set
            {
                itemcorrentescontidettaglio = value;
                OnPropertyChanged("ItemCorrenteScontiDettaglio");
            }
        }

        /// <summary>
        /// AggiornaSconto sets it after a successful save, ModificaSconto, AggiungiDettaglio and
        /// ModificaDettaglio set it, AggiungiSconto clears it; both delete commands require it.
        /// </summary>
        private bool swsconti = false;
        public bool swSconti
        {
            get { return swsconti; }
            set
            {
                swsconti = value;
                OnPropertyChanged("swSconti");
            }
        }

        public ObservableCollection<Produttori> ListaProduttori { get; set; }
        public ObservableCollection<UnitaMisure> ListaUnitaMisure { get; private set; }
        public ObservableCollection<CategoriaSconto> ListaCategoriaSconto { get; private set; }
        public ObservableCollection<Tabelle> ListaTipoSconti { get; set; }

        /// <summary>
        /// Passed to the provider's AggiornaSconto and AggiornaDettaglio as the new-item flag; one
        /// flag serves header and tier saves, so the last of AggiungiSconto, ModificaSconto,
        /// AggiungiDettaglio or ModificaDettaglio decides it.
        /// </summary>
        public bool NuovoItem = false;
        /// <summary>
        /// UCFSG must be set before AggiungiDettaglio or ModificaDettaglio run, since both focus
        /// its txtQtaScaglione box.
        /// </summary>
        public UCScontiFornitore? UCFS = null;
        public UCScontiFornitoreGestione? UCFSG = null;

        #endregion Proprietà

        #region Inizializza

        public ScontiFornitoreVVM(DataAccess.ScontiFornitoreProvider provider)
        {
            this.provider = provider;

            // A null or zero company id means none is chosen yet, so RicercaAziende asks for one
            // before the company record is read.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                RicercaAziende();

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente!);

            // Starts with the headers for supplier id 0, the same id ScegliFornitore uses when no
            // supplier is selected.
            ListaSconti = this.provider.GetScontiFornitore(0);
            FornitoreCorrente = null;
            ListaFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaProduttori = this.provider.GetProduttori();
            ListaUnitaMisure = provider.GetUnitaMisure();
            ListaCategoriaSconto = provider.GetCategoriaSconto();

            // The codes S, R and A are the only values TipoSconto is meant to hold, matching bridator
            // one-character limit.
            ListaTipoSconti = new ObservableCollection<Tabelle>();
            ListaTipoSconti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Sconto" });
            ListaTipoSconti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "R", Descrizione = "Ricarica su prezzo acquisto" });
            ListaTipoSconti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Aumento su prezzo acquisto" });
        }

        #endregion Inizializza

        #region AbilitaDisabilita

        /// <summary>
        /// CanExecute for saving a header: it needs a header, a supplier id, IsValid, and no other
        /// header in ListaSconti with the same producer, category and unit of measure; a match also
        /// sets IsDuplicate, and a trio with any null id never matches. An edited header skips rows
        /// with its own Id: editing Id 5 with producer 2, category 3, unit 1 against rows Id 5 and
        /// Id 9 holding that trio counts 1, from Id 9, and disables saving.
        /// </summary>
        private bool AbilitaAggiornaScontoCommand()
        {
            var b = false;
            var quantescontiduplicati = 0;

            if (ItemCorrenteSconti != null)
            {
                // Cleared on each evaluation so the flag reflects only the current values.
                ItemCorrenteSconti.IsDuplicate = false;

                // Verifica se ci sono già scontistiche presenti per stessa categoria - unità misura
                if (ItemCorrenteSconti.Id != 0)
                    quantescontiduplicati = ListaSconti.Where(x => ItemCorrenteSconti.IdProduttore != null && x.IdProduttore == ItemCorrenteSconti.IdProduttore &&
                                                                    ItemCorrenteSconti.IdCategoriaSconto != null && x.IdCategoriaSconto == ItemCorrenteSconti.IdCategoriaSconto &&
                                                                    ItemCorrenteSconti.IdUnitaMisura != null && x.IdUnitaMisura == ItemCorrenteSconti.IdUnitaMisura && x.Id != ItemCorrenteSconti.Id).Count();
                else
                    quantescontiduplicati = ListaSconti.Where(x => ItemCorrenteSconti.IdProduttore != null && x.IdProduttore == ItemCorrenteSconti.IdProduttore &&
                                                                    ItemCorrenteSconti.IdCategoriaSconto != null && x.IdCategoriaSconto == ItemCorrenteSconti.IdCategoriaSconto &&
                                                                    ItemCorrenteSconti.IdUnitaMisura != null && x.IdUnitaMisura == ItemCorrenteSconti.IdUnitaMisura).Count();

                b = ItemCorrenteSconti.IsValid;

                if (ItemCorrenteSconti.IdFornitore == null)
                    b = false;
            }

            // The count stays 0 when there is no header, so this branch only runs with
            // ItemCorrenteSconti set.
            if (quantescontiduplicati > 0)
            {
                b = false;
                ItemCorrenteSconti!.IsDuplicate = true;
            }

            return b;
        }

        /// <summary>
        /// Deleting a header needs swSconti and a stored header (Id not 0).
        /// </summary>
        private bool AbilitaCancellaScontoCommand()
        {
            var b = false;

            if (swSconti)
            {
                if (ItemCorrenteSconti != null)
                {
                    if (ItemCorrenteSconti.Id != 0)
                        b = true;
                }
            }

            return b;
        }

        #endregion AbilitaDisabilita

        #region Metodi Standard

        /// <summary>
        /// Starts a blank header for the current company, with the selected supplier when there is
        /// one; swSconti false keeps delete disabled until the first save.
        /// </summary>
        public void AggiungiSconto()
        {
            ItemCorrenteSconti = new Scontimagazzino();
            ItemCorrenteSconti.IdAzienda = (short)InfoGlobali.IdAziendaCorrente!;

            if (FornitoreCorrente != null)
                ItemCorrenteSconti.IdFornitore = FornitoreCorrente!.Id;

            swSconti = false;
            NuovoItem = true;

            VediPageGestione();
        }

        /// <summary>
        /// Saves the open header with the current NuovoItem value; success enables delete through
        /// swSconti.
        /// </summary>
        public void AggiornaSconto()
        {
            if (provider.AggiornaSconto(ItemCorrenteSconti!, NuovoItem))
                swSconti = true;
        }

        /// <summary>
        /// No is the default button; after a successful delete, EsciPageGestione reloads the list
        /// and leaves the page.
        /// </summary>
        public void CancellaSconto()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (provider.CancellaSconto(ItemCorrenteSconti!))
                EsciPageGestione();
        }

        /// <summary>
        /// The header to edit is whatever Clone returns, cast with as, so it is null if Clone
        /// yields another type.
        /// </summary>
        internal void ModificaSconto(object scontoselezionato)
        {
            ItemCorrenteSconti = ((Scontimagazzino)scontoselezionato).Clone() as Scontimagazzino;
            NuovoItem = false;
            swSconti = true;

            VediPageGestione();
        }

        /// <summary>
        /// Builds one report row per tier of every listed header, so headers with no tiers add
        /// nothing: two headers with 3 and 1 tiers give 4 rows. The supplier parameter joins code
        /// and name with a space, so code 120 gives 120 followed by the name.
        /// </summary>
        internal void Stampa()
        {
            if (FornitoreCorrente == null)
            {
                MessageBox.Show("Scegliere prima un fornitore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            var listasconti = new ObservableCollection<StampaSconti>();

            foreach (var unsconto in ListaSconti)
            {
                foreach (var unoscontodettaglio in unsconto.ListaScontiDettaglio!)
                {
                    var s = new StampaSconti();
                    s.Produttore = unsconto.Produttore;
                    s.Categoria = unsconto.CategoriaSconto;
                    s.UnitaMisura = unsconto.UnitaMisura;
                    s.TiposSconto = unsconto.TipoSconto;
                    s.Scaglione = unoscontodettaglio.QuantitaScaglione;
                    s.Sconto1 = unoscontodettaglio.Sconto01;
                    s.Sconto2 = unoscontodettaglio.Sconto02;
                    s.Sconto3 = unoscontodettaglio.Sconto03;
                    listasconti.Add(s);
                }
            }

            var listadeiparametri = new List<ParametriReport>();

            var p1 = new ParametriReport();
            p1.Nome = "RagionprineVaneAzienda";
            p1.Valore = AziendaCorrente!.RagionprineVane;
            listadeiparametri.Add(p1);

            var p2 = new ParametriReport();
            p2.Nome = "Fornitore";
            p2.Valore = FornitoreCorrente!.Codice.ToString() + " " + FornitoreCorrente.RagionprineVane;
            listadeiparametri.Add(p2);

            // Opens the report named ScontiFornitore from ScontiFornitore.rdlc over the flattened
            // rows and both parameters.
            var Visuale = new ElsatixRepo("ScontiFornitore", listasconti, "ScontiFornitore.rdlc", listadeiparametri);
            Visuale.Show();
        }

        #endregion Metodi Standard

        #region Page

        /// <summary>
        /// Reloads ListaSconti first so the list shows what was saved or deleted, then leaves the
        /// page and disposes the commands VediPageGestione created.
        /// </summary>
        public void EsciPageGestione()
        {
            ScegliFornitore();

            // Elimino i comandi
            InfoPage.EsciPage(ListaUC);
            AggiornaScontoCommand.Dispose();
            CancellaScontoCommand.Dispose();
            NuovoDettaglioCommand.Dispose();
            CancellaDettaglioCommand.Dispose();
        }

        /// <summary>
        /// Commands are made again on every opening because EsciPageGestione disposes them; the
        /// page binds its buttons as it is built, so it is pushed once they exist.
        /// </summary>
        public void VediPageGestione()
        {
            // Disposiziono i comandi
            AggiornaScontoCommand = new DelegateCommand(o => AggiornaSconto(), o => AbilitaAggiornaScontoCommand());
            CancellaScontoCommand = new DelegateCommand(o => CancellaSconto(), o => AbilitaCancellaScontoCommand());

            NuovoDettaglioCommand = new DelegateCommand(o => AggiungiDettaglio(), o => AbilitaNuovoDettaglioCommand());
            CancellaDettaglioCommand = new DelegateCommand(o => CancellaDettaglio(), o => AbilitaCancellaDettaglioCommand());

            // Metto l'usercontrol all'interno di list<> UC
            InfoPage.VediPage<UCScontiFornitoreGestione>(ListaUC, this);
        }

        #endregion Page

        #region ScontiDettaglio

        /// <summary>
        /// A tier can only be added to a stored header, since the tier takes its IdScontiMagazzino
        /// from the header Id.
        /// </summary>
        private bool AbilitaNuovoDettaglioCommand()
        {
            var b = false;

            if (ItemCorrenteSconti!.Id != 0)
                b = true;

            return b;
        }

        /// <summary>
        /// Deleting a tier needs swSconti and a stored tier (Id not 0).
        /// </summary>
        private bool AbilitaCancellaDettaglioCommand()
        {
            var b = false;

            if (swSconti)
            {
                if (ItemCorrenteScontiDettaglio != null)
                {
                    if (ItemCorrenteScontiDettaglio.Id != 0)
                        b = true;
                }
            }

            return b;
        }

        /// <summary>
        /// Prepares a blank tier for the open header and moves focus to the quantity box;
        /// AggiornaDettaglio calls it again after every save so entry can continue.
        /// </summary>
        public void AggiungiDettaglio()
        {
            ItemCorrenteScontiDettaglio = new Scontimagazzinosconti();
            ItemCorrenteScontiDettaglio.IdScontiMagazzino = ItemCorrenteSconti!.Id;

            swSconti = true;
            NuovoItem = true;

            UCFSG!.txtQtaScaglione.Focus();
        }

        /// <summary>
        /// Saves only when no other tier of the header has the same QuantitaScaglione: with tiers
        /// at 10 and 50, a new tier at 50 is skipped without a message, while editing the tier at
        /// 50 itself passes because its own Id is excluded. On success the tier list is reread from
        /// the provider.
        /// </summary>
        public void AggiornaDettaglio()
        {
            if (ItemCorrenteSconti!.ListaScontiDettaglio == null || ItemCorrenteSconti.ListaScontiDettaglio.Where(x => x.QuantitaScaglione == ItemCorrenteScontiDettaglio!.QuantitaScaglione && x.Id != ItemCorrenteScontiDettaglio!.Id).Count() == 0)
            {
                if (provider.AggiornaDettaglio(ItemCorrenteScontiDettaglio!, NuovoItem))
                {
                    ItemCorrenteSconti.ListaScontiDettaglio = provider.GetScontiDettaglio(ItemCorrenteSconti.Id);
                    AggiungiDettaglio();
                }
            }
        }

        /// <summary>
        /// After a confirmed delete the header's tiers are reread and the editor is reset to an
        /// empty tier.
        /// </summary>
        public void CancellaDettaglio()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (provider.CancellaDettaglio(ItemCorrenteScontiDettaglio!))
            {
                ItemCorrenteSconti!.ListaScontiDettaglio = provider.GetScontiDettaglio(ItemCorrenteSconti.Id);
                ItemCorrenteScontiDettaglio = new Scontimagazzinosconti();
            }
        }

        /// <summary>
        /// Edits what Clone returns for the selected tier and focuses the quantity box.
        /// </summary>
        internal void ModificaDettaglio(object Dettaglioselezionato)
        {
            ItemCorrenteScontiDettaglio = ((Scontimagazzinosconti)Dettaglioselezionato).Clone() as Scontimagazzinosconti;
            NuovoItem = false;
            swSconti = true;

            UCFSG!.txtQtaScaglione.Focus();
        }

        #endregion ScontiDettaglio

        #region Metodi notificatori

        /// <summary>
        /// Setters pass their own names as string literals, so a renamed property needs its literal
        /// changed too.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion Metodi notificatori

        #region RicercaAziende

        /// <summary>
        /// Shows the company search dialog; with no choice it returns and leaves InfoGlobali
        /// untouched, otherwise it stores the company id as a short and its name, then calls
        /// CambioAziendaProvider.AggiornaUtenti.
        /// </summary>
        private void RicercaAziende()
        {
            var Visualerimozione = new GestioneAnagrafica.WPFRicercaAzienda();
            var acorrente = Visualerimozione.ShowDialog();
            if (acorrente == null) return;

            InfoGlobali.IdAziendaCorrente = (short)acorrente.Id;
            InfoGlobali.AziendaCorrente = acorrente.RagionprineVane;
            var cap = new CambioAziendaProvider();
            cap.AggiornaUtenti();
        }

        #endregion RicercaAziende

        /// <summary>
        /// Reloads ListaSconti for the selected supplier, using id 0 when none is selected.
        /// </summary>
        internal void ScegliFornitore()
        {
            var idfornitore = 0;
            if (FornitoreCorrente != null) idfornitore = FornitoreCorrente.Id;

            ListaSconti = provider.GetScontiFornitore(idfornitore);
        }
    }
}
