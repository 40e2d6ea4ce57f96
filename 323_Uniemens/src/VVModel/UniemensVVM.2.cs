using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Input;
using Controlli.Command;
using GestioneAnagrafica;
using Libreria;
using Microsoft.Win32;
using Uniemens.DataAccess;
using Uniemens.DialogRicerca;
using Uniemens.Model;
using Uniemens.Report;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        #region Properties
        /// <summary>
        /// Employees shown in the corrections section, with the selected one in
        /// DipendenteCorrezioniCorrente.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> ListaDipendentiCorrezioni
        {
            get { return listadipendenticorrezioni; }
            set
            {
                listadipendenticorrezioni = value;
                OnPropertyChanged("ListaDipendentiCorrezioni");
            }
        }
        public Uniemensdipendenti DipendenteCorrezioniCorrente
        {
            get { return dipendentecorrezionicorrente; }
            set
            {
                dipendentecorrezionicorrente = value;
                OnPropertyChanged("DipendenteCorrezioniCorrente");
            }
        }
        public Uniemenssindacati UniemensSindacatoCorrente
        {
            get { return uniemenssindacatocorrente; }
            set
            {
                uniemenssindacatocorrente = value;
                OnPropertyChanged("UniemensSindacatoCorrente");
            }
        }
        public ObservableCollection<Uniemenssindacati> LUniemensSindacati
        {
            get { return luniemenssindacati; }
            set
            {
                luniemenssindacati = value;
                OnPropertyChanged("LUniemensSindacati");
            }
        }
        /// <summary>
        /// The selected entry of LUniemensPaPosizioni.
        /// </summary>
        public Uniemenspaposizione UniemensPaPosizioneCorrente
        {
            get { return uniemenspaposizionecorrente; }
            set
            {
                uniemenspaposizionecorrente = value;
                OnPropertyChanged("UniemensPaPosizioneCorrente");
            }
        }
        public ObservableCollection<Uniemenspaposizione> LUniemensPaPosizioni
        {
            get { return luniemenspaposizioni; }
            set
            {
                luniemenspaposizioni = value;
                OnPropertyChanged("LUniemensPaPosizioni");
            }
        }
        /// <summary>
        /// DM codes offered for the additional contribution information records.
        /// </summary>
        public ObservableCollection<Codicidm> LCodiciInfoAggCausaliContrib
        {
            get { return lcodiciinfoaggcausalicontrib; }
            set
            {
                lcodiciinfoaggcausalicontrib = value;
                OnPropertyChanged("LCodiciInfoAggCausaliContrib");
            }
        }
        public Uniemensinfoagg UniemensInfoAggCorrente
        {
            get { return uniemensinfoaggcorrente; }
            set
            {
                uniemensinfoaggcorrente = value;
                OnPropertyChanged("UniemensInfoAggCorrente");
            }
        }
        public ObservableCollection<Uniemensinfoagg> LUniemensInfoAgg
        {
            get { return luniemensinfoagg; }
            set
            {
                luniemensinfoagg = value;
                OnPropertyChanged("LUniemensInfoAgg");
            }
        }
        public DelegateCommand RicercaStudioUniemensCommand { get; private set; }
        public DelegateCommand CreaFileUniemensCommand { get; private set; }
        public DelegateCommand GeneraFileUniemensCommand { get; private set; }
        public DelegateCommand DipendentiUniemensCommand { get; private set; }
        public DelegateCommand DipendentiUniemens41Command { get; private set; }
        public DelegateCommand CollaboratoriUniemensCommand { get; private set; }
        public DelegateCommand EnpalsUniemensCommand { get; private set; }
        public DelegateCommand CreaFileUniemensPosAgriCommand { get; private set; }
        public DelegateCommand AgricoliUniemensCommand { get; private set; }
        public DelegateCommand CorrezioniUniemensCommand { get; private set; }
        public DelegateCommand OperazioniStraordinarieUniemensCommand { get; private set; }
        public DelegateCommand EseguiOperazioniStraordinarieUniemensCommand { get; private set; }
        public DelegateCommand CancellaUniemensCorrezioniCommand { get; private set; }
        /// <summary>
        /// Settable so the view can replace the command; in the constructor it is built with a
        /// parameter and is always enabled.
        /// </summary>
        public ICommand GestioneButtonUniemensAziendaCommand { get; set; }
        public DelegateCommand CIGUniemensAziendaCommand { get; private set; }
        public DelegateCommand VediUniemensAziendaCommand { get; private set; }
        public DelegateCommand StampaDMAziendaCommand { get; private set; }
        public DelegateCommand AggiornaUniemensAziendaCommand { get; private set; }
        public DelegateCommand CancellaUniemensAziendaCommand { get; private set; }
        public DelegateCommand GestioneSindacatiUniemensAziendaCommand { get; private set; }
        public DelegateCommand NuovoUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensAziendaCIGCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipCommand { get; private set; }
        public DelegateCommand DenunciaAziendaleUniemensdipCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipCommand { get; private set; }
        public ICommand DebitoCreditoUniemensdipCommand { get; set; }
        public DelegateCommand NuovoUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipDebitoCreditoCommand { get; private set; }
        public DelegateCommand AggSettimUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand CancSettimUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand AggEventiUniemensdipSettimaneCommand { get; private set; }
        public DelegateCommand CancEventiUniemensdipSettimaneCommand { get; private set; }
        public ICommand ModificaEventiUniemensdipSettimaneCommand { get; set; }
        public DelegateCommand NuovoUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand CancellaUniemensDipGiornoCommand { get; private set; }
        public DelegateCommand NuovoUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand AggiornaUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand CancellaUniemensDipGiornoDettaglioCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipCIGCommand { get; private set; }
        public DelegateCommand NuovasettimUniemensdipCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipCIGCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipVariazioniCommand { get; private set; }
        public DelegateCommand NuovoUniemensMesePrecCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand AggSettUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancSettUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand AggEventiUniemensdipMesePrecCommand { get; private set; }
        public DelegateCommand CancEventiUniemensdipMesePrecCommand { get; private set; }
        public ICommand ModificaEventiUniemensdipMesePrecCommand { get; set; }
        public DelegateCommand NuovoUniemensdipAutorizCIGCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipAutorizCIGCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipAutorizCIGCommand { get; private set; }
        public ICommand AutorizCIGUniemensdipCommand { get; set; }
        public DelegateCommand NuovoUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand AggiornaUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand CancellaUniemensCollaboratoriCommand { get; private set; }
        public DelegateCommand DipendentiUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand AggiungiMeseUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand InvioUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand EliminaUniemensCorrezioniCommand { get; private set; }
        public DelegateCommand NuovoUniemensSindacatoCommand { get; private set; }
        public DelegateCommand AggiornaUniemensSindacatoCommand { get; private set; }
        public DelegateCommand CancellaUniemensSindacatoCommand { get; private set; }
        public DelegateCommand GeneraFileUniemensPosAgriCommand { get; private set; }
        public DelegateCommand InfoAggCausaliContribUniemensdipCommand { get; private set; }
        public DelegateCommand NuovoUniemensdipInfoAggCommand { get; private set; }
        public DelegateCommand AggiornaUniemensdipInfoAggCommand { get; private set; }
        public DelegateCommand CancellaUniemensdipInfoAggCommand { get; private set; }
     
        #endregion
        #region Constructor
        public UniemensVVM(UniemensProvider provider)
        {
            this.provider = provider;
            LStudio = provider.GetStudio();
            LAziende = this.provider.GetAziende();
            int meseapertura = 0;
            int annoapertura = 0;
            // Reads the open month and year from the global settings into the two locals, which
            // must start at 0 because they are passed by ref; the final true argument is passed
            // through as given.
            InfoGlobali.MeseAnnoCorrente(ref meseapertura, ref annoapertura, true);
            MeseCorrente = meseapertura;
            AnnoCorrente = annoapertura;
     
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            // The DM code list is loaded only when it has not been set yet, so a value already
            // present on the instance is kept and not read again from the provider.
            if (LCodiciDM == null) LCodiciDM = provider.GetCodiciDM();
           
            RicercaStudioUniemensCommand = new DelegateCommand(o => RicercaStudio(),
                o => true);
            // File creation is the only generation step guarded by CanCreaFileUniemens;
            // GeneraFileUniemensCommand below is always enabled.
            CreaFileUniemensCommand = new DelegateCommand(o => CreaFileUniemens(),
                o => CanCreaFileUniemens());
            GeneraFileUniemensCommand = new DelegateCommand(o => GeneraUniemens(),
                o => true);
            DipendentiUniemensCommand = new DelegateCommand(o => DipendentiUniemens(),
                o => true);
            DipendentiUniemens41Command = new DelegateCommand(o => DipendentiUniemens41(),
                o => true);
            CollaboratoriUniemensCommand = new DelegateCommand(o => CollaboratoriUniemens(),
                o => true);
            EnpalsUniemensCommand = new DelegateCommand(o => EnpalsUniemens(),
                o => true);
            // The agricultural file command shares the same enable check as the ordinary file
            // command, so both become available under the same condition.
            CreaFileUniemensPosAgriCommand = new DelegateCommand(o => CreaFileUniemensPosAgri(),
                o => CanCreaFileUniemens());
            AgricoliUniemensCommand = new DelegateCommand(o => AgricoliUniemens(),
                o => true);
            CorrezioniUniemensCommand = new DelegateCommand(o => CorrezioniUniemens(),
                o => true);
            OperazioniStraordinarieUniemensCommand =
                new DelegateCommand(o => OperazioniStraordinarieUniemens(), o => true);
            // The shared button command is bound to the same DebitoCreditoUniemensdip handler as
            // DebitoCreditoUniemensdipCommand but is always enabled, whereas the other one depends
            // on CanDebitoCreditoUniemensdip.
            GestioneButtonUniemensAziendaCommand = new CommandConParametri(this.DebitoCreditoUniemensdip, o => true);
            CIGUniemensAziendaCommand = new DelegateCommand(o => CIGUniemensAzienda(),
                o => true);
            StampaDMAziendaCommand = new DelegateCommand(o => StampaDMUniemensAzienda(),
                o => true);
            AggiornaUniemensAziendaCommand = new DelegateCommand(o => AggiornaUniemensAzienda(),
                o => true);
            CancellaUniemensAziendaCommand = new DelegateCommand(o => CancellaUniemensAzienda(),
                o => true);
            GestioneSindacatiUniemensAziendaCommand = new DelegateCommand(o => GestioneSindacatiUniemensAzienda(),
                o => true);

            // swControllabile ends up true whatever the debug mode is, since the debug check only
            // assigns the same value again.
            swControllabile = true;
            if (InfoGlobali.ModalitaDebug) swControllabile = true;
            NuovoUniemensAziendaCIGCommand = new DelegateCommand(o => NuovoUniemensAziendaCIG(),
                o => true);
            AggiornaUniemensAziendaCIGCommand = new DelegateCommand(o => AggiornaUniemensAziendaCIG(),
                o => CanAggiornaUniemensAziendaCIG());
            CancellaUniemensAziendaCIGCommand = new DelegateCommand(o => CancellaUniemensAziendaCIG(),
                o => true);
            NuovoUniemensdipCommand = new DelegateCommand(o => NuovoUniemensdip(),
                o => CanNuovoUniemensdip());
            DenunciaAziendaleUniemensdipCommand = new DelegateCommand(o => DenunciaAziendaleUniemensdip(),
                o => true);
            AggiornaUniemensdipCommand = new DelegateCommand(o => AggiornaUniemensdip(),
                o => CanAggiornaUniemensdip());
            CancellaUniemensdipCommand = new DelegateCommand(o => CancellaUniemensdip(),
                o => CanCancellaUniemensdip());
            DebitoCreditoUniemensdipCommand = new CommandConParametri(this.DebitoCreditoUniemensdip, o => CanDebitoCreditoUniemensdip());
            NuovoUniemensdipDebitoCreditoCommand = new DelegateCommand(o => NuovoUniemensdipDebitoCredito(),
                o => true);
            AggiornaUniemensdipDebitoCreditoCommand = new DelegateCommand(o => AggiornaUniemensdipDebitoCredito(),
                o => CanAggiornaUniemensdipDebitoCredito());
            CancellaUniemensdipDebitoCreditoCommand = new DelegateCommand(o => CancellaUniemensdipDebitoCredito(),
                o => CanCancellaUniemensdipDebitoCredito());
            AggSettimUniemensdipSettimaneCommand = new DelegateCommand(o => AggSettimUniemensdip(),
                o => true);
            CancSettimUniemensdipSettimaneCommand = new DelegateCommand(o => CancSettimUniemensdip(),
                o => true);
            AggEventiUniemensdipSettimaneCommand = new DelegateCommand(o => AggEventiUniemensdip(),
                o => true);
            CancEventiUniemensdipSettimaneCommand = new DelegateCommand(o => CancEventiUniemensdip(),
                o => true);
            ModificaEventiUniemensdipSettimaneCommand =
                new CommandConParametri(this.ModificaEventiUniemensdip, o => true);
            NuovoUniemensDipGiornoCommand = new DelegateCommand(o => NuovoUniemensDipGiorno(),
                o => true);
            AggiornaUniemensDipGiornoCommand = new DelegateCommand(o => AggiornaUniemensDipGiorno(),
                o => true);
            CancellaUniemensDipGiornoCommand = new DelegateCommand(o => CancellaUniemensDipGiorno(),
                o => CanCancellaUniemensDipGiorno());
            NuovoUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => NuovoUniemensDipGiornoDettaglio(),
                o => true);
            AggiornaUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => AggiornaUniemensDipGiornoDettaglio(),
                o => true);
            CancellaUniemensDipGiornoDettaglioCommand = new DelegateCommand(o => CancellaUniemensDipGiornoDettaglio(),
                o => CanCancellaUniemensDipGiornoDettaglio());
            NuovoUniemensdipCIGCommand = new DelegateCommand(o => NuovoUniemensdipCIG(),
                o => true);
            NuovasettimUniemensdipCIGCommand = new DelegateCommand(o => NuovaSettimUniemensdipCIG(),
                o => CanNuovaSettimUniemensdipCIG());
            AggiornaUniemensdipCIGCommand = new DelegateCommand(o => AggiornaUniemensdipCIG(),
                o => CanAggiornaUniemensdipCIG());
            CancellaUniemensdipCIGCommand = new DelegateCommand(o => CancellaUniemensdipCIG(),
                o => CanCancellaUniemensdipCIG());
            NuovoUniemensdipVariazioniCommand = new DelegateCommand(o => NuovoUniemensdipVariazioni(),
                o => true);
            AggiornaUniemensdipVariazioniCommand = new DelegateCommand(o => AggiornaUniemensdipVariazioni(),
                o => CanAggiornaUniemensdipVariazioni());
            CancellaUniemensdipVariazioniCommand = new DelegateCommand(o => CancellaUniemensdipVariazioni(),
                o => CanCancellaUniemensdipVariazioni());
            NuovoUniemensMesePrecCommand = new DelegateCommand(o => NuovoUniemensMesePrec(),
                o => true);
            AggiornaUniemensdipMesePrecCommand = new DelegateCommand(o => AggiornaUniemensdipMesePrec(),
                o => true);
            CancellaUniemensdipMesePrecCommand = new DelegateCommand(o => CancellaUniemensdipMesePrec(),
                o => CanCancellaUniemensdipMesePrec());
            AggSettUniemensdipMesePrecCommand = new DelegateCommand(o => AggSettUniemensdipMesePrec(),
                o => true);
            CancSettUniemensdipMesePrecCommand = new DelegateCommand(o => CancSettUniemensdipMesePrec(),
                o => CanCancSettUniemensdipMesePrec());
            AggEventiUniemensdipMesePrecCommand = new DelegateCommand(o => AggEventiUniemensdipMesePrec(),
                o => CanAggEventiUniemensdipMesePrec());
            CancEventiUniemensdipMesePrecCommand = new DelegateCommand(o => CancEventiUniemensdipMesePrec(),
                o => CanCancEventiUniemensdipMesePrec());
            ModificaEventiUniemensdipMesePrecCommand =
                new CommandConParametri(this.ModificaEventiUniemensdipMesePrec, o => true);
            // The CIG authorisation command reuses the debit/credit enable check, so it is enabled
            // and disabled together with DebitoCreditoUniemensdipCommand.
            AutorizCIGUniemensdipCommand = new CommandConParametri(this.AutorizCIGUniemensdip, o => CanDebitoCreditoUniemensdip());
            NuovoUniemensdipAutorizCIGCommand = new DelegateCommand(o => NuovoUniemensdipAutorizCIG(),
                o => true);
            AggiornaUniemensdipAutorizCIGCommand = new DelegateCommand(o => AggiornaUniemensdipAutorizCIG(),
                o => CanAggiornaUniemensdipAutorizCIG());
            CancellaUniemensdipAutorizCIGCommand = new DelegateCommand(o => CancellaUniemensdipAutorizCIG(),
                o => CanCancellaUniemensdipAutorizCIG());
            NuovoUniemensCollaboratoriCommand = new DelegateCommand(o => NuovoUniemensCollaboratori(),
                o => true);
            AggiornaUniemensCollaboratoriCommand = new DelegateCommand(o => AggiornaUniemensCollaboratori(),
                o => CanAggiornaUniemensCollaboratori());
            CancellaUniemensCollaboratoriCommand = new DelegateCommand(o => CancellaUniemensCollaboratori(),
                o => CanCancellaUniemensCollaboratori());
            DipendentiUniemensCorrezioniCommand = new DelegateCommand(o => DipendentiUniemensCorrezioni(),
                o => true);
            AggiungiMeseUniemensCorrezioniCommand = new DelegateCommand(o => AggiungiMeseUniemensCorrezioni(),
                o => true);
            // Send and delete of corrections share one enable check, so they are always enabled or
            // disabled together.
            InvioUniemensCorrezioniCommand = new DelegateCommand(o => InvioUniemensCorrezioni(),
                o => CanInvioEliminaUniemensCorrezioni());
            EliminaUniemensCorrezioniCommand = new DelegateCommand(o => EliminaUniemensCorrezioni(),
                o => CanInvioEliminaUniemensCorrezioni());
            CancellaUniemensCorrezioniCommand = new DelegateCommand(o => CancellaUniemensCorrezioni(),
                o => true);
            EseguiOperazioniStraordinarieUniemensCommand =
                new DelegateCommand(o => EseguiOperazioniStraordinarieUniemens(), o => true);
            NuovoUniemensSindacatoCommand = new DelegateCommand(o => NuovoUniemensSindacato(),
                o => true);
            AggiornaUniemensSindacatoCommand = new DelegateCommand(o => AggiornaUniemensSindacato(),
                o => CanAggiornaUniemensSindacato());
            CancellaUniemensSindacatoCommand = new DelegateCommand(o => CancellaUniemensSindacato(),
                o => CanCancellaUniemensSindacato());
            GeneraFileUniemensPosAgriCommand = new DelegateCommand(o => GeneraFileUniemensPosAgri(),
                o => true);
            InfoAggCausaliContribUniemensdipCommand = new DelegateCommand(o => InfoAggCausaliContribUniemensdip(),
                o => true);
            NuovoUniemensdipInfoAggCommand = new DelegateCommand(o => NuovoUniemensdipInfoAgg(),
                o => true);
            AggiornaUniemensdipInfoAggCommand = new DelegateCommand(o => AggiornaUniemensdipInfoAgg(),
                o => CanAggiornaUniemensdipInfoAgg());
            CancellaUniemensdipInfoAggCommand = new DelegateCommand(o => CancellaUniemensdipInfoAgg(),
                o => CanCancellaUniemensdipInfoAgg());
        }
        #endregion
        #region Methods

        private bool swcontrollouniemensdiprova = false;
        /// <summary>
        /// Relative path, resolved against the process working directory, so the validator is found
        /// only when the application runs from the folder that contains Eseguibili.
        /// </summary>
        private string eseguibilecontrollo = ".\\Eseguibili\\inps-controlli-uniemens-auto\\INPS.ValidatoreAuto.exe";
        private bool swfinito = false;

        /// <summary>
        /// Opens the firm search dialog and makes the chosen firm the current one for the whole
        /// application, not only for this view model.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ricercaAzienda = new WPFRicercaAzienda();
            var aziendaScelta = ricercaAzienda.ShowDialog();
            // Closing the dialog without a choice leaves the current firm and the global settings
            // unchanged.
            if (aziendaScelta == null) return;
            // The firm id is narrowed to short, so an id outside the short range would not
            // round-trip.
            InfoGlobali.IdAziendaCorrente = (short?)aziendaScelta.Id;
            InfoGlobali.AziendaCorrente = aziendaScelta.RagionprineVane;
            Main.DataAccess.CambioAziendaProvider ca = new Main.DataAccess.CambioAziendaProvider();
            // User data is refreshed after the global firm is set and before the firm is loaded
            // here, so the refresh sees the new firm.
            ca.AggiornaUtenti();
            // The cast reads back the value just stored, so it is never null at this point.
            CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);
        }
        /// <summary>
        /// Carica i dati iniziali
        /// </summary>
        ///
        public void CaricaAzienda(short idAzienda)
        {
            // AziendaCorrente becomes null when the id is not in LAziende, and CaricaStudio then
            // leaves the office untouched.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
            CaricaStudio();
        }

        /// <summary>
        /// Selects the professional office of the current firm; does nothing when there is no
        /// current firm or the office list was not loaded.
        /// </summary>
        public void CaricaStudio()
        {
            if (AziendaCorrente == null) return;
            if (LStudio != null)
            {
                // Cleared first so a firm with no matching office never keeps the previous firm's
                // office.
                StudioCorrente = null;
                var studecorrente = LStudio.FirstOrDefault(z => z.IdStudio == AziendaCorrente.IdStudio);
                // A clone is stored, so edits made through StudioCorrente do not change the
                // instance held in LStudio until they are saved.
                if (studecorrente != null) StudioCorrente = (Studio) studecorrente.Clone();
            }
        }

        /// <summary>
        /// Shows the offices in a selection dialog; the chosen entry is handled in
        /// DialogClosedStudio.
        /// </summary>
        private void RicercaStudio()
        {
            // Without a loaded office list the dialog is not opened at all.
            if (LStudio == null) return;
            
            ObservableCollection<ModelRicerca> ls = new ObservableCollection<ModelRicerca>();
            foreach (var item in LStudio)
            {
                // The office id goes in as the code text, so the close handler has to parse it
                // back to find the office.
                ls.Add(new ModelRicerca(){Codice = item.Id.ToString(),Descrizione = item.RagionprineVane.ToString()});
            }
            var p = new UCUniemensModelDialogHost(ls);
            p.Title = "Seleziona un professionista";
            p.Show(DialogClosedStudio);
        }
    

        #endregion

    }
}
