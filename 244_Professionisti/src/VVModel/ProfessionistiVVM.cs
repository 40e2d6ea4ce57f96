/*
 * Drives the professionals screens: it loads professionals through ProfessionistiProvider, exposes
 * them with a text filter, and moves between the list, detail, office and code pages through
 * InfoPage and the ListaUC stack. Saving or deleting a professional, an office or a code goes
 * through the provider, after which the screen reloads data or leaves the page. Opening a
 * professional also asks the WSAttivazioni service for the electronic-invoicing users and yearly
 * entries, and links the professional to one of them by Id. Pannello and ListaUC are not set here
 * and must be assigned before any page method runs.
 */
using Controlli;
using Controlli.Command;
using Professionisti.DataAccess;
using Professionisti.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media.Imaging;

namespace Professionisti.VVModel
{
	public class ProfessionistiVVM : ZENRELORModel
	{
        public UCProfessionisti UCPR;
        public UCProfessionistiFE UCPRFE;

        /// <summary>
        /// Licence key passed to the GetFE service call; it starts as InfoGlobali.LicenzaUso.
        /// </summary>
        public string LicenzaUsoFE { get; set; }

        #region PROPRIETA
        private bool modificacodiceedile;
        public bool ModificaCodiceEdile { get { return modificacodiceedile; } set { modificacodiceedile = value; OnPropertyChanged("ModificaCodiceEdile"); } }

        private ObservableCollection<Studioedilizia> codiciedili;
        public ObservableCollection<Studioedilizia> CodiciEdili { get { return codiciedili; } set { codiciedili = value; OnPropertyChanged("CodiciEdili"); } }
        private Studioedilizia codiceedilecorrente;
        public Studioedilizia CodiceEdileCorrente { get { return codiceedilecorrente; } set { codiceedilecorrente = value; OnPropertyChanged("CodiceEdileCorrente"); } }
        public ObservableCollection<Tabelle> CasseEdili { get; set; }
        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }

        private Tabelle cassaedilecorrente;
        public Tabelle CassaEdileCorrente { get { return cassaedilecorrente; } set { cassaedilecorrente = value; OnPropertyChanged("CassaEdileCorrente"); } }

        private BitmapImage iconanuovo;
        public BitmapImage IconaNuovo { get { return iconanuovo; } set { iconanuovo = value; OnPropertyChanged("IconaNuovo"); } }

        /// <summary>
        /// Button panel that the page methods below show, hide, enable and rebuild.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<Tabelle> ListaTipiProfessionista { get; set; }

        public Stack<UserControl> ListaUC;
        private ProfessionistiProvider provider;

        #region PROFESSIONISTI
        private ObservableCollection<Professionisti.Model.Professionisti> lprofessionisti;
        public ObservableCollection<Professionisti.Model.Professionisti> LProfessionisti
        {
            get { return lprofessionisti; }
            set { lprofessionisti = value; OnPropertyChanged("LProfessionisti"); }
        }

        private Professionisti.Model.Professionisti professionistacorrente;
        public Professionisti.Model.Professionisti ProfessionistaCorrente
        {
            get { return professionistacorrente; }
            set { professionistacorrente = value; OnPropertyChanged("ProfessionistaCorrente"); }
        }

        public ICollectionView LProfessionistiView;

        private string descrizionefiltro { get; set; }
        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set
            {
                descrizionefiltro = value;
                // Assigning Filter makes the view re-evaluate every item, so each new value
                // refilters the list. It also reattaches the predicate to the view built by the
                // latest reload.
                LProfessionistiView.Filter = LProfessionistiViewFiltroDescrizione;
                OnPropertyChanged("DescrizioneFiltro");

            }
        }
        public DelegateCommand NuovoProfessionistiCommand { get; private set; }
        public DelegateCommand AggiornaProfessionistiCommand { get; private set; }
        public DelegateCommand CancellaProfessionistiCommand { get; private set; }
        #endregion

        #region STUDIO PROFESSIONISTI
        private Professionisti.Model.Studioprofessionisti studioprofessionistacorrente;
        public Professionisti.Model.Studioprofessionisti StudioProfessionistaCorrente
        {
            get { return studioprofessionistacorrente; }
            set { studioprofessionistacorrente = value; OnPropertyChanged("StudioProfessionistaCorrente"); }
        }
        public DelegateCommand EsciStudioProfCommand { get; private set; }
        public DelegateCommand SelezionaCartellaEntratelCommand { get; private set; }
        public DelegateCommand NuovoStudioProfCommand { get; private set; }
        public DelegateCommand AggiornaStudioProfCommand { get; private set; }
        public DelegateCommand CancellaStudioProfCommand { get; private set; }

        private ObservableCollection<FE> listafe;
        public ObservableCollection<FE> ListaFE
        {
            get { return listafe; }
            set { listafe = value; OnPropertyChanged(nameof(ListaFE)); }
        }

        private ObservableCollection<FEAnno> listafeanno;
        public ObservableCollection<FEAnno> ListaFEAnno
        {
            get { return listafeanno; }
            set { listafeanno = value; OnPropertyChanged(nameof(ListaFEAnno)); }
        }

        private FE fe;
        public FE FE
        {
            get { return fe; }
            set { fe = value; OnPropertyChanged(nameof(FE)); }
        }

        private FEAnno feanno;
        public FEAnno FEAnno
        {
            get { return feanno; }
            set { feanno = value; OnPropertyChanged(nameof(FEAnno)); }
        }
        #endregion


        #endregion
        #region COSTRUTTORE

        public ProfessionistiVVM(ProfessionistiProvider provider)
		{

            // The global licence is used by default, and in debug mode it can be overridden before
            // any data loads. If that dialog is cancelled, the constructor returns at once and
            // leaves provider, the lookup lists and all commands unset.
            LicenzaUsoFE = InfoGlobali.LicenzaUso;
            if (InfoGlobali.ModalitaDebug)
            {
                InputBox box = new InputBox("Imposta licenza d'uso", TipoTexbox.InputString, 20);
                box.Valore = LicenzaUsoFE;
                box.ShowDialog();
                if (box.DialogResult != true)
                {
                    return;
                }
                LicenzaUsoFE = box.ValoreStringa;
            }
            this.provider = provider;

            // These lookup lists are read once here, and this class never reloads them.
            ListaSesso = provider.GetSesso();
            ListaTipoSoggetto = provider.GetTipoSoggetto();
            ListaTipiIndirizzi = provider.GetTipiIndirizzi();
            ListaTipiProfessionista = provider.GetTipiProfessionista();

            CaricaProfessionisti();

            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            EsciStudioProfCommand = new DelegateCommand(o => EsciStudioProf(), o => true);

                        IconaNuovo = Varie.CaricaImmagine("Nuovo.ico");


            ListaTipoInvio = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The first entry has a null Codice and stands for all send types, ahead of the "A"
            // and "V" codes.
            ListaTipoInvio.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaTipoInvio.Add(new Tabelle { Codice = "A", Descrizione = "Acquisti" });
            ListaTipoInvio.Add(new Tabelle { Codice = "V", Descrizione = "Vendite" });


            NuovoProfessionistiCommand = new DelegateCommand(o => NuovoProfessionista(), o => true);
            AggiornaProfessionistiCommand = new DelegateCommand(o => AggiornaProfessionista(), o => CanAggiornaProfessionista());
            CancellaProfessionistiCommand = new DelegateCommand(o => CancellaProfessionista(), o => CanCancellaProfessionista());
            // Creating an office and choosing its Entratel folder reuse the delete check. Both are
            // therefore enabled only once the current professional has a nonzero Id, which matches
            // the IdStudio rule in Studioprofessionisti.
            NuovoStudioProfCommand = new DelegateCommand(o => NuovoStudioProf(), o => CanCancellaProfessionista());
            AggiornaStudioProfCommand = new DelegateCommand(o => AggiornaStudioProf(), o => CanAggiornaStudioProf());
            CancellaStudioProfCommand = new DelegateCommand(o => CancellaStudioProf(), o => CanCancellaStudioProf());

            SelezionaCartellaEntratelCommand = new DelegateCommand(o => CartellaStudioProf(), o => CanCancellaProfessionista());

        }
        #endregion
        #region METODI

        #region PARAGRAFO PROFESSIONISTI
        private void CaricaProfessionisti()
        {
            LProfessionisti = provider.GetProfessionisti();
            // The default view is rebuilt for each new list instance, so DescrizioneFiltro must
            // set bridator filter again after every reload.
            LProfessionistiView = CollectionViewSource.GetDefaultView(LProfessionisti);

        }

        private void NuovoProfessionista()
        {
            ProfessionistaCorrente = new Model.Professionisti();
            // The empty Anagrafica lets CanAggiornaProfessionista read RagionprineVane without a
            // null check.
            ProfessionistaCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            VediPageProfessionista();
            // This must follow VediPageProfessionista, which rebuilds the panel through
            // CreaPannello. The panel stays disabled until AggiornaProfessionista enables it
            // again.
            Pannello.IsEnabled = false;
        }

        private void AggiornaProfessionista()
        {
            provider.AggiornaProfessionista(ProfessionistaCorrente);
            Pannello.IsEnabled = true;
        }
        private bool CanAggiornaProfessionista()
        {
            if (ProfessionistaCorrente == null) return false;
            // Saving needs a non-empty Anagrafica.RagionprineVane; an empty or null value keeps
            // the command disabled.
            return (!string.IsNullOrEmpty(ProfessionistaCorrente.Anagrafica.RagionprineVane));
        }

        private void CancellaProfessionista()
        {
            // The default button is No, so accepting the default answer keeps the record.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaProfessionista(ProfessionistaCorrente);
            // Esci reloads the list from the provider, so the deleted row disappears from the
            // view.
            Esci();
        }

        private bool CanCancellaProfessionista()
        {
            if (ProfessionistaCorrente == null) return false;
            // Id 0 marks a record not yet saved, and such a record cannot be deleted.
            return (ProfessionistaCorrente.Id != 0);
        }


        public void VediPageProfessionista()
        {
            // UtenteFE is captured before the service calls and written back at the end. The
            // professional therefore keeps the value read on entry, whatever changes it while the
            // lists are replaced.
            string UT = ProfessionistaCorrente.UtenteFE;
            ListaFE = new ObservableCollection<FE>();
            WSAttivazioniSoapClient clientWSAttivazioni = EndPoints.CreaIstanzaWSAttivazioni();
            // Electronic-invoicing users are fetched for LicenzaUsoFE. The yearly entries come
            // from a separate call and are not filtered by licence here.
            ListaFE = new ObservableCollection<FE>(clientWSAttivazioni.GetFE(LicenzaUsoFE));
            ListaFEAnno = new ObservableCollection<FEAnno>(clientWSAttivazioni.GetListaFEAnnoEI());
            // Links a professional that has only a user name: the first service entry with the
            // same Utente supplies IdFe, which is saved at once. First throws if no entry matches;
            // when two or more match, the first is kept and an error message is shown.
            if (!ProfessionistaCorrente.IdFe.HasValue && !string.IsNullOrEmpty(ProfessionistaCorrente.UtenteFE))
            {
                ProfessionistaCorrente.IdFe = ListaFE.First(x => x.Utente == ProfessionistaCorrente.UtenteFE).Id;
                provider.AggiornaProfessionista(ProfessionistaCorrente);

                if (ListaFE.Where(x => x.Utente == ProfessionistaCorrente.UtenteFE).Count() > 1) MessageBox.Show("Contattare assistenza tecnica per configurazione utente Fatturazione elettronica", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            }

            // ListaFE was just rebuilt, so it is not null here. An empty FE is inserted at index
            // 0, ahead of the service entries.
            if (ListaFE == null)
                ListaFE = new ObservableCollection<FE>();
            else
                ListaFE.Insert(0, new FE());

            ProfessionistaCorrente.UtenteFE = UT;
            // Opens UCProfessionisti and rebuilds the button panel through RichiamoAnagrafica.
            RichiamoAnagrafica();
        }
        private bool LProfessionistiViewFiltroDescrizione(object item)
        {
            Professionisti.Model.Professionisti prof = (Professionisti.Model.Professionisti)item;
            // A null filter hides every row, so the list is empty until DescrizioneFiltro is set.
            // Matching upper-cases both sides, so it ignores case: the filter "alf" matches
            // Descrizione "Studio Alfa".
            if (prof == null || DescrizioneFiltro == null) return false;
            return (prof.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper()));

        }

        internal void SelezioneUtenteFE()
        {
            // This runs only when IdFe matches an entry in ListaFE; otherwise FE and FEAnno keep
            // their previous values.
            if (ProfessionistaCorrente != null && ListaFE != null && ListaFE.FirstOrDefault(x => x.Id == ProfessionistaCorrente.IdFe) != null)
            {
                FE = new FE();
                // When IsNullOrZero holds for IdFe, FE stays the empty instance created just above
                // and UtenteFE is left unchanged.
                if (!ProfessionistaCorrente.IdFe.IsNullOrZero())
                {
                    FE = ListaFE.First(x => x.Id == ProfessionistaCorrente.IdFe);
                    ProfessionistaCorrente.UtenteFE = FE.Utente;
                    // Sorting by Esercizio ascending and taking the last match picks the highest
                    // Esercizio for this FE: entries with Esercizio 5 and 7 give 7. With no match,
                    // FEAnno becomes null.
                    FEAnno = ListaFEAnno.OrderBy(x => x.Esercizio).LastOrDefault(x => x.IdFE == FE.Id);
                }
            }
        }

        #endregion

        #region PARAGRAFO STUDIO PROFESSIONISTI
        private void NuovoStudioProf()
        {
            StudioProfessionistaCorrente = new Professionisti.Model.Studioprofessionisti();
            // Links the office to its professional. The command is enabled only when that Id is
            // nonzero, so IdStudio passes the office's validation.
            StudioProfessionistaCorrente.IdStudio = ProfessionistaCorrente.Id;
            StudioProfessionistaCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();

            VediPageStudioProf();
        }

        private void AggiornaStudioProf()
        {
            // Only a new office is added to the parent's collection, with bridator description copied
            // from the company name. Existing ones are already in it.
            if (StudioProfessionistaCorrente.Id == 0)
            {
                StudioProfessionistaCorrente.Descrizione = StudioProfessionistaCorrente.Anagrafica.RagionprineVane;
                if (ProfessionistaCorrente.StudioProfessionisti == null)
                    ProfessionistaCorrente.StudioProfessionisti = new ObservableCollection<Studioprofessionisti>();
                ProfessionistaCorrente.StudioProfessionisti.Add(StudioProfessionistaCorrente);
            }

            // The provider call follows the collection update, so a new office is already in the
            // parent's list when it is saved. EsciStudioProf then leaves the page and rebuilds the
            // panel.
            provider.AggiornaStudioProf(StudioProfessionistaCorrente);
            EsciStudioProf();
        }
        private bool CanAggiornaStudioProf()
        {
            if (StudioProfessionistaCorrente == null) return false;
            return (!string.IsNullOrEmpty(StudioProfessionistaCorrente.Anagrafica.RagionprineVane));
        }

        private void CancellaStudioProf()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The collection entry is matched by Id rather than by reference and is looked up
            // before the provider call. When none matches, Remove receives null and the collection
            // is left as it was.
            var st = ProfessionistaCorrente.StudioProfessionisti.FirstOrDefault(z => z.Id == StudioProfessionistaCorrente.Id);
            provider.CancellaStudioProf(StudioProfessionistaCorrente);
            ProfessionistaCorrente.StudioProfessionisti.Remove(st);
            EsciStudioProf();
        }

        private bool CanCancellaStudioProf()
        {
            if (StudioProfessionistaCorrente == null) return false;
            return (StudioProfessionistaCorrente.Id != 0);
        }


        public void VediPageStudioProf()
        {
            // The panel is hidden and disabled while the office page is open, and EsciStudioProf
            // makes it visible again through CreaPannello.
            Pannello.Visibility = Visibility.Collapsed;
            Pannello.IsEnabled = false;
            InfoPage.VediPage<UCProfessionistaStudio>(ListaUC, this);
        }

        private void EsciStudioProf()
        {
            InfoPage.EsciPage(ListaUC);
            CreaPannello();
        }

        private void CartellaStudioProf()
        {
            // The folder chooser starts at "c:\\", and its result replaces CartellaEntratel
            // directly.
            StudioProfessionistaCorrente.CartellaEntratel = Varie.SceltaDirectory("c:\\");
        }

        #endregion
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Professionisti");
        }

        public void Esci()
        {
            // Reloads before switching back to the list page, so saves and deletes made in the
            // detail pages are shown. The panel stays disabled on the list page.
            CaricaProfessionisti();
            Pannello.IsEnabled = false;
            InfoPage.CambiaPage<UCProfessionistiVisualizza>(ListaUC, this);

        }

        internal void CreaPannello()
		{
            // This is called from RichiamoAnagrafica and EsciStudioProf, so it runs on each return
            // to the detail pages. Svuota comes before the three AggiungiBottone calls, and
            // BottoneAttivo is reset to an empty string. IsEnabled is left as it was, so a panel
            // disabled by NuovoProfessionista stays disabled.
            Pannello.Svuota();
            if (Pannello.Visibility != Visibility.Visible)
                Pannello.Visibility = Visibility.Visible;

            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Dati anagrafici", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Dati LUL", RichiamoLUL);
            Pannello.AggiungiBottone("Fatturazione elettronica", RichiamoFE);
        }
        private void RichiamoAnagrafica()
        {
            // Anagrafica uses VediPage and then rebuilds the panel, while the LUL and FE sections
            // switch with CambiaPage and keep the existing panel.
            InfoPage.VediPage<UCProfessionisti>(ListaUC, this);
            CreaPannello();
        }
        private void RichiamoLUL()
        {
            InfoPage.CambiaPage<UCProfessionistiLUL>(ListaUC, this);
        }

        private void RichiamoFE()
        {
            InfoPage.CambiaPage<UCProfessionistiFE>(ListaUC, this);
        }

        internal void GestioneCodiciEdili()
        {

            // The codes for the current office's Id and the fund list are reread each time the
            // dialog opens. The modal dialog receives this view model and blocks until it is
            // closed.
            CodiciEdili = provider.GetCodiciEdili(StudioProfessionistaCorrente.Id);
            CasseEdili = provider.GetCasseEdili();

            WPFCodiciEdili wPFCodiciEdili = new WPFCodiciEdili(this);
            wPFCodiciEdili.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wPFCodiciEdili.ShowDialog();

        }
        internal void NuovoCodiceEdile()
        {
            // ModificaCodiceEdile turns on edit mode. The new code is linked to the current office
            // but is saved only by AggiornaCodiceEdile.
            ModificaCodiceEdile = true;
            CodiceEdileCorrente = new Studioedilizia();
            CodiceEdileCorrente.IdStudioProfessionista = StudioProfessionistaCorrente.Id;
        }
        internal void AggiornaCodiceEdile()
        {
            // With no code selected nothing happens. After saving, the list is reread from the
            // provider, and both edit mode and the selection are cleared.
            if (CodiceEdileCorrente == null) return;
            provider.AggiornaCodiceEdile(CodiceEdileCorrente);
            CodiciEdili = provider.GetCodiciEdili(StudioProfessionistaCorrente.Id);
            ModificaCodiceEdile = false;
            CodiceEdileCorrente = null;
        }

        internal void CancellaCodiceEdile()
        {
            if (CodiceEdileCorrente == null) return;
            // Deletes and then rereads the list the same way as AggiornaCodiceEdile, ending
            // outside edit mode with nothing selected.
            provider.CancellaCodiceEdile(CodiceEdileCorrente);
            CodiciEdili = provider.GetCodiciEdili(StudioProfessionistaCorrente.Id);
            ModificaCodiceEdile = false;
            CodiceEdileCorrente = null;
        }

        internal void ImpostaTestoStampaLul()
        {
            // The dialog starts from the current text, and only a false result leaves
            // TestoStampaNomeStudio unchanged.
            WPFTestoStampaLul wPFTestoStampaLul = new WPFTestoStampaLul(ProfessionistaCorrente.TestoStampaNomeStudio);
            if (wPFTestoStampaLul.ShowDialog() == false)
                return;

            ProfessionistaCorrente.TestoStampaNomeStudio = wPFTestoStampaLul.Testo;
        }


        #endregion
    }
}
