/*
 * Drives the editing pages for Casseedili records and their child lists: contributions by
 * decorrenza, bank accounts and minimi convenzionali. Data is read from and written to
 * CasseediliProvider. The constructor loads provinces and builds fixed lookup lists, and
 * CaricaCasseedili loads the record list and its filterable view. Pages open through
 * InfoPage.VediPage with ListaUC and close through InfoPage.EsciPage. Existing records are cloned
 * before editing, and each command's Can method mostly checks that a current item exists with a
 * non-zero Id. A side panel of buttons records the chosen section in PannelloAttivo, and
 * PannelloCommand opens the matching page and loads its rows for CassaedileCorrente.Id.
 */
#nullable disable warnings
#nullable disable annotations

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;

using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;

using CasseEdili.DataAccess;
using CasseEdili.Model;

namespace CasseEdili.VVModel
{
    public partial class CasseediliVVM:ZENRELORModel
    {
        /// <summary>
        /// True while a minimo is being entered; saving or deleting a minimo, and deleting a conto,
        /// set it back to false.
        /// </summary>
        private bool abilitagestioneminimi;

        private ObservableCollection<Casseediliminimi> minimiconvenzionalicorrenti;

        private Casseediliminimi minimoconvenzionalecorrente;

        private ObservableCollection<Casseediliconticorrenti> conticorrenti;

        private Casseediliconticorrenti contocorrentecorrente;

        /// <summary>
        /// Page stack handed to InfoPage on every open and close; it must be assigned from outside
        /// before any Vedi or Esci call.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private CasseediliProvider provider;

        /// <summary>
        /// Set to true when saving a fund, when opening an existing one and when the panel is
        /// built; nothing in this class sets it back to false.
        /// </summary>
        private bool stackpanelboolProperty;

        private ObservableCollection<Province> lprovince;

        private ObservableCollection<Tabelle> tipiversamentitfr;

        private Casseedili cassaedilecorrente;

        private ObservableCollection<Casseedili> lcasseedili;

        /// <summary>
        /// Default view of LCasseedili; it stays null until CaricaCasseedili runs, and
        /// DescrizioneFiltro writes to it.
        /// </summary>
        public ICollectionView LCasseediliView;

        private ObservableCollection<Tabelle> ltipoimponibile;

        private Casseedilicontributi cassaedilecontributicorrente;

        private ObservableCollection<Casseedilicontributi> lcasseedilicontributi;

        private ObservableCollection<Tabelle> listatipiautomatismoassenze;

        public bool AbilitaGestioneMinimi
        {
            get { return abilitagestioneminimi; }
            set { abilitagestioneminimi = value; OnPropertyChanged(); }
        }

        public ObservableCollection<Casseediliminimi> MinimiConvenzionaliCorrenti
        {
            get { return minimiconvenzionalicorrenti; }
            set { minimiconvenzionalicorrenti = value; OnPropertyChanged(); }
        }

        public Casseediliminimi MinimoConvenzionaleCorrente
        {
            get { return minimoconvenzionalecorrente; }
            set { minimoconvenzionalecorrente = value; OnPropertyChanged(); }
        }

        public ObservableCollection<Casseediliconticorrenti> ContiCorrenti
        {
            get { return conticorrenti; }
            set { conticorrenti = value; OnPropertyChanged(); }
        }

        public Casseediliconticorrenti ContoCorrenteCorrente
        {
            get { return contocorrentecorrente; }
            set { contocorrentecorrente = value; OnPropertyChanged(); }
        }

        public Controlli.StackPanel Pannello { get; set; }

        public DelegateCommand PannelloCommand { get; private set; }

        public DelegateCommand ChiudiCommand { get; private set; }

        public DelegateCommand EsciCommand { get; private set; }

        public DelegateCommand CancellaContoCommand { get; private set; }

        public DelegateCommand NuovoMinimoConvenzionaleCommand { get; private set; }

        public DelegateCommand AggiornaMinimoConvenzionaleCommand { get; private set; }

        public DelegateCommand CancellaMinimoConvenzionaleCommand { get; private set; }

        public bool StackPanelBoolProperty
        {
            get { return stackpanelboolProperty; }
            set { stackpanelboolProperty = value; OnPropertyChanged(); }
        }

        /// <summary>
        /// Text of the last pressed panel button; it must match the literals in RichiamoPannello
        /// character for character, including "Mimimi Convenzionali".
        /// </summary>
        private string PannelloAttivo { get; set; }

        public ObservableCollection<Province> LProvince
        {
            get { return lprovince; }
            set { lprovince = value; OnPropertyChanged(); }
        }

        public ObservableCollection<Tabelle> TipiVersamentiTFR
        {
            get { return tipiversamentitfr; }
            set { tipiversamentitfr = value; OnPropertyChanged(); }
        }

        public Casseedili CassaedileCorrente
        {
            get { return cassaedilecorrente; }
            set { cassaedilecorrente = value; OnPropertyChanged(); }
        }

        public ObservableCollection<Casseedili> LCasseedili
        {
            get { return lcasseedili; }
            set { lcasseedili = value; OnPropertyChanged(); }
        }

        private string descrizionefiltro { get; set; }

        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set
            {
                descrizionefiltro = value;
                // Assigning the filter again on every change makes the view re-run it with the new
                // text; this needs LCasseediliView, so CaricaCasseedili must have run first.
                LCasseediliView.Filter = LCasseediliViewFiltroDescrizione;
                OnPropertyChanged();
            }
        }

        public ObservableCollection<Tabelle> LTipoImponibile
        {
            get { return ltipoimponibile; }
            set { ltipoimponibile = value; OnPropertyChanged(); }
        }

        public Casseedilicontributi CassaedileContributiCorrente
        {
            get { return cassaedilecontributicorrente; }
            set { cassaedilecontributicorrente = value; OnPropertyChanged(); }
        }

        public ObservableCollection<Casseedilicontributi> LCasseediliContributi
        {
            get { return lcasseedilicontributi; }
            set { lcasseedilicontributi = value; OnPropertyChanged(); }
        }

        public DelegateCommand NuovoCasseediliCommand { get; private set; }

        public DelegateCommand AggiornaCasseediliCommand { get; private set; }

        public DelegateCommand CancellaCasseediliCommand { get; private set; }

        public DelegateCommand DuplicaCasseediliContributiCommand { get; private set; }

        public DelegateCommand NuovoCasseediliContributiCommand { get; private set; }

        public DelegateCommand AggiornaCasseediliContributiCommand { get; private set; }

        public DelegateCommand CancellaCasseediliContributiCommand { get; private set; }

        public ObservableCollection<Tabelle> ListaTipiAutomatismoAssenze
        {
            get { return listatipiautomatismoassenze; }
            set { listatipiautomatismoassenze = value; OnPropertyChanged(); }
        }

        public CasseediliVVM(CasseediliProvider provider)
        {
            this.provider = provider;
            // Provinces are loaded once per view model, and the new-fund flow reads them from
            // here.
            LProvince = provider.GetProvince();

            // Commands built with o => true are always enabled; the others ask their Can method
            // whenever the command re-queries.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            PannelloCommand = new DelegateCommand(o => RichiamoPannello(), o => true);
            CancellaContoCommand = new DelegateCommand(o => CancellaContoCorrente(), o => CanCancellaConto());
            NuovoCasseediliCommand = new DelegateCommand(o => NuovoCasseedili(), o => true);
            AggiornaCasseediliCommand = new DelegateCommand(o => AggiornaCasseedili(), o => CanAggiornaCasseedili());
            CancellaCasseediliCommand = new DelegateCommand(o => CancellaCasseedili(), o => CanCancellaCasseedili());
            NuovoCasseediliContributiCommand = new DelegateCommand(o => NuovoCasseediliContributi(), o => true);
            AggiornaCasseediliContributiCommand = new DelegateCommand(o => AggiornaCasseediliContributi(), o => CanAggiornaCasseediliContributi());
            CancellaCasseediliContributiCommand = new DelegateCommand(o => CancellaCasseediliContributi(), o => CanCancellaCasseediliContributi());
            // Reuses the delete predicate, so only a saved contribution (Id not 0) can be
            // duplicated.
            DuplicaCasseediliContributiCommand = new DelegateCommand(o => DuplicaCasseediliContributi(), o => CanCancellaCasseediliContributi());
            NuovoMinimoConvenzionaleCommand = new DelegateCommand(o => NuovoMinimoConvenzionale(), o => true);
            AggiornaMinimoConvenzionaleCommand = new DelegateCommand(o => AggiornaMinimoConvenzionale(), o => CanAggiornaMinimoConvenzionale());
            CancellaMinimoConvenzionaleCommand = new DelegateCommand(o => CancellaMinimoConvenzionale(), o => CanCancellaMinimoConvenzionale());

            // The first entry is blank, so a record with no imponibile type still has a matching
            // item in the list.
            LTipoImponibile = new ObservableCollection<Tabelle>();
            LTipoImponibile.Add(new Tabelle() { Id = 0, Codice = "", Descrizione = "" });
            LTipoImponibile.Add(new Tabelle() { Id = 1, Codice = "E", Descrizione = "Cassa edile" });
            LTipoImponibile.Add(new Tabelle() { Id = 2, Codice = "C", Descrizione = "Contributivo" });
            LTipoImponibile.Add(new Tabelle() { Id = 3, Codice = "P", Descrizione = "Previdenziale" });
            LTipoImponibile.Add(new Tabelle() { Id = 3, Codice = "F", Descrizione = "Escl. Festività" });

            TipiVersamentiTFR = new ObservableCollection<Tabelle>();
            TipiVersamentiTFR.Add(new Tabelle() { Id = 1, Codice = "C", Descrizione = "Solo Contributi" });
            TipiVersamentiTFR.Add(new Tabelle() { Id = 1, Codice = "T", Descrizione = "TFR" });

            ListaTipiAutomatismoAssenze = new ObservableCollection<Tabelle>();
            // This entry uses a null Codice instead of an empty string, so it equals the null held
            // by a fund whose TipoAutomatismoAssenze was never set.
            ListaTipiAutomatismoAssenze.Add(new Tabelle() { Id = 0, Codice = null, Descrizione = "NESSUN AUTOMATISMO" });
            ListaTipiAutomatismoAssenze.Add(new Tabelle() { Id = 1, Codice = "I", Descrizione = "CASSA EDILE ED INPS" });
            ListaTipiAutomatismoAssenze.Add(new Tabelle() { Id = 2, Codice = "C", Descrizione = "SOLO CASSA EDILE" });
            ListaTipiAutomatismoAssenze.Add(new Tabelle() { Id = 3, Codice = "A", Descrizione = "CASSA EDILE, INPS ED ACCANTONAMENTI" });
        }

        /// <summary>
        /// Asks for a new date and does nothing if the dialog is dismissed. Otherwise it copies
        /// every property of the current contribution and resets Id to 0, so the copy is not saved
        /// under the original's Id. It then sets the chosen decorrenza, saves, and leaves the page.
        /// </summary>
        private void DuplicaCasseediliContributi()
        {
            Controlli.InputBox inputBox = new Controlli.InputBox("Nuova decorrenza", Controlli.TipoTexbox.Data);
            if (inputBox.ShowDialog())
            {
                DateTime nuovaDecorrenza = inputBox.ValoreData;
                Casseedilicontributi nuovoContributo = new Casseedilicontributi();
                GestioneDB.CopiaProprieta<Casseedilicontributi, Casseedilicontributi>(CassaedileContributiCorrente, nuovoContributo);
                nuovoContributo.Id = 0;
                nuovoContributo.Decorrenza = nuovaDecorrenza;
                provider.AggiornaCasseediliContributi(nuovoContributo);
                Esci();
            }
        }

        /// <summary>
        /// Replaces both the list and its view; a filter set on the previous view is not carried
        /// over until DescrizioneFiltro is set again.
        /// </summary>
        public void CaricaCasseedili()
        {
            LCasseedili = provider.GetCasseedili();
            LCasseediliView = CollectionViewSource.GetDefaultView(LCasseedili);
        }

        /// <summary>
        /// A new fund starts with an empty province (Id 0), so saving stays disabled until one is
        /// picked. Bridator two flags start false, not null.
        /// </summary>
        private void NuovoCasseedili()
        {
            CassaedileCorrente = new Casseedili();
            CassaedileCorrente.Provincia = new Province();
            CassaedileCorrente.swEsclusioneAccantMalattia = false;
            CassaedileCorrente.swVersamentoTfr = false;
            VediPageCasseedili();
        }

        /// <summary>
        /// Saves the working copy; the list row changes only through the provider, since editing
        /// happened on a clone.
        /// </summary>
        private void AggiornaCasseedili()
        {
            provider.AggiornaCasseedili(CassaedileCorrente);
            StackPanelBoolProperty = true;
        }

        /// <summary>
        /// For example, Descrizione "ABC" with Provincia.Id 0 gives false, and the same description
        /// with Provincia.Id 5 gives true.
        /// </summary>
        private bool CanAggiornaCasseedili()
        {
            if (CassaedileCorrente == null)
                return false;
            return !string.IsNullOrEmpty(CassaedileCorrente.Descrizione) && CassaedileCorrente.Provincia.Id != 0;
        }

        /// <summary>
        /// The dialog defaults to No, so pressing Enter cancels; after deleting, the page is
        /// closed.
        /// </summary>
        private void CancellaCasseedili()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaCasseedili(CassaedileCorrente);
            Esci();
        }

        private bool CanCancellaCasseedili()
        {
            if (CassaedileCorrente == null)
                return false;
            return CassaedileCorrente.Id != 0;
        }

        public void VediPageCasseedili()
        {
            // An existing fund is edited on a clone, so bridator list row keeps the old values until
            // saved. A new fund is edited directly.
            if (CassaedileCorrente.Id != 0)
            {
                CassaedileCorrente = CassaedileCorrente.Clone() as Casseedili;
                StackPanelBoolProperty = true;
            }
            InfoPage.VediPage<UCCasseedili>(ListaUC, this);
        }

        /// <summary>
        /// Compares upper-cased text, so filter "lf" matches description "ALFA". A null filter
        /// hides every row, not none.
        /// </summary>
        private bool LCasseediliViewFiltroDescrizione(object item)
        {
            Casseedili cassa = (Casseedili)item;
            if (cassa == null || DescrizioneFiltro == null)
                return false;
            return cassa.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper());
        }

        /// <summary>
        /// Loads contributions only for the fund being edited, so CassaedileCorrente must be set
        /// first.
        /// </summary>
        public void CaricaCasseediliContributi()
        {
            LCasseediliContributi = provider.GetCasseediliContributi(CassaedileCorrente.Id);
        }

        /// <summary>
        /// The new contribution keeps a reference to the fund being edited, not a copy of it.
        /// </summary>
        private void NuovoCasseediliContributi()
        {
            CassaedileContributiCorrente = new Casseedilicontributi();
            CassaedileContributiCorrente.CassaEdile = CassaedileCorrente;
            VediPageCasseediliContributi();
        }

        /// <summary>
        /// Only a new row (Id 0) is checked for an existing row with the same Decorrenza in
        /// LCasseediliContributi, compared with ==. For example, adding a row dated the same day as
        /// an existing one shows the warning and saves nothing. Editing an existing row skips the
        /// check.
        /// </summary>
        private void AggiornaCasseediliContributi()
        {
            if (CassaedileContributiCorrente.Id == 0)
            {
                Casseedilicontributi esistente = LCasseediliContributi.FirstOrDefault(c => c.Decorrenza == CassaedileContributiCorrente.Decorrenza);
                if (esistente != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questa decorrenza.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaCasseediliContributi(CassaedileContributiCorrente);
        }

        private bool CanAggiornaCasseediliContributi()
        {
            return CassaedileContributiCorrente != null;
        }

        private void CancellaCasseediliContributi()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaCasseediliContributi(CassaedileContributiCorrente);
            Esci();
        }

        private bool CanCancellaCasseediliContributi()
        {
            if (CassaedileContributiCorrente == null)
                return false;
            return CassaedileContributiCorrente.Id != 0;
        }

        /// <summary>
        /// Same rule as for funds: a saved contribution is edited on a clone, and a new one is
        /// edited directly.
        /// </summary>
        public void VediPageCasseediliContributi()
        {
            if (CassaedileContributiCorrente.Id != 0)
                CassaedileContributiCorrente = CassaedileContributiCorrente.Clone() as Casseedilicontributi;
            InfoPage.VediPage<UCCasseediliContributi>(ListaUC, this);
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Casseedili");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Clears the panel first, so building it again does not duplicate buttons; Pannello must
        /// be assigned from outside beforehand.
        /// </summary>
        public void CreaPannelloCasseedili()
        {
            Pannello.Children.Clear();
            StackPanelBoolProperty = true;
            AggiungiBottonePannello("Contributi");
            AggiungiBottonePannello("Conti Correnti");
            AggiungiBottonePannello("Mimimi Convenzionali");
        }

        /// <summary>
        /// Each button both raises btn_Click, which records its label, and runs PannelloCommand,
        /// which opens the page for that label.
        /// </summary>
        private void AggiungiBottonePannello(string testo)
        {
            Controlli.Button btn = new Controlli.Button();
            btn.Content = testo;
            btn.HorizontalAlignment = HorizontalAlignment.Stretch;
            btn.Click += btn_Click;
            btn.Command = PannelloCommand;
            Pannello.Children.Add(btn);
        }

        /// <summary>
        /// Resets every panel button to normal weight, bolds the pressed one and records bridator label
        /// as the active panel.
        /// </summary>
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            foreach (object elemento in Pannello.Children)
            {
                Controlli.Button bottone = elemento as Controlli.Button;
                if (bottone != null)
                    bottone.FontWeight = FontWeights.Normal;
            }
            Controlli.Button premuto = (Controlli.Button)sender;
            premuto.FontWeight = FontWeights.Bold;
            PannelloAttivo = premuto.Content.ToString();
        }

        /// <summary>
        /// Dispatches on the label that btn_Click stores; any other label opens nothing. For
        /// accounts and minimi the page is shown first and its rows are loaded right after.
        /// </summary>
        private void RichiamoPannello()
        {
            if (PannelloAttivo == "Contributi")
                InfoPage.VediPage<UCCassediliContributiVisualizza>(ListaUC, this);
            if (PannelloAttivo == "Conti Correnti")
            {
                InfoPage.VediPage<UCCassediliContiCorrenti>(ListaUC, this);
                GetContiCorrenti();
            }
            if (PannelloAttivo == "Mimimi Convenzionali")
            {
                InfoPage.VediPage<UCCassediliMinimiConvenzionali>(ListaUC, this);
                GestioneMinimiConvenzionali();
            }
        }

        private void GestioneMinimiConvenzionali()
        {
            MinimiConvenzionaliCorrenti = provider.GetMinimiConvenzionali(CassaedileCorrente.Id);
        }

        public void GetContiCorrenti()
        {
            ContiCorrenti = provider.GetContiCorrenti(CassaedileCorrente.Id);
        }

        /// <summary>
        /// Reloads the list after saving, so the grid shows what the provider stored.
        /// </summary>
        internal void AggiornaContoCorrente()
        {
            provider.AggiornaContoCorrente(ContoCorrenteCorrente);
            GetContiCorrenti();
        }

        /// <summary>
        /// Also turns off minimi editing, so a minimo entry started earlier is no longer editable.
        /// </summary>
        internal void CancellaContoCorrente()
        {
            provider.CancellaContoCorrente(ContoCorrenteCorrente);
            GetContiCorrenti();
            AbilitaGestioneMinimi = false;
        }

        private bool CanCancellaConto()
        {
            if (ContoCorrenteCorrente == null)
                return false;
            return ContoCorrenteCorrente.Id != 0;
        }

        /// <summary>
        /// Binds the new minimo to the current fund through its Id and enables the editing area; it
        /// is not added to the list until it is saved.
        /// </summary>
        private void NuovoMinimoConvenzionale()
        {
            MinimoConvenzionaleCorrente = new Casseediliminimi();
            MinimoConvenzionaleCorrente.IdCassaEdile = CassaedileCorrente.Id;
            AbilitaGestioneMinimi = true;
        }

        private bool CanCancellaMinimoConvenzionale()
        {
            return MinimoConvenzionaleCorrente != null && MinimoConvenzionaleCorrente.Id != 0;
        }

        /// <summary>
        /// After deleting, it reloads the list and clears the selection, so the update and delete
        /// commands become disabled until another minimo is chosen.
        /// </summary>
        private void CancellaMinimoConvenzionale()
        {
            provider.CancellaMinimoConvenzionale(MinimoConvenzionaleCorrente.Id);
            MinimiConvenzionaliCorrenti = provider.GetMinimiConvenzionali(CassaedileCorrente.Id);
            MinimoConvenzionaleCorrente = null;
            AbilitaGestioneMinimi = false;
        }

        private bool CanAggiornaMinimoConvenzionale()
        {
            return MinimoConvenzionaleCorrente != null;
        }

        /// <summary>
        /// Same sequence as delete: save, reload for the current fund, clear the selection and
        /// close the editing area.
        /// </summary>
        private void AggiornaMinimoConvenzionale()
        {
            provider.AggiornaMinimoConvenzionale(MinimoConvenzionaleCorrente);
            MinimiConvenzionaliCorrenti = provider.GetMinimiConvenzionali(CassaedileCorrente.Id);
            MinimoConvenzionaleCorrente = null;
            AbilitaGestioneMinimi = false;
        }
    }
}
