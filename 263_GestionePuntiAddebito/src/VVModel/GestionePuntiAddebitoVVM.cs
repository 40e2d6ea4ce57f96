/*
 * Holds the bindable state of a WPF view model built on Libreria.ZENRELORModel: command properties
 * and a long set of properties over private backing fields. Most property setters store the value
 * and then call base.OnPropertyChanged, so a bound view re-reads that property after each
 * assignment. Lists are ObservableCollection instances, so adding or removing items notifies the
 * view by itself, while swapping a whole list goes through the setter. Two members do more than
 * store a value: DescrizioneServizioFiltro re-applies the filter of
 * ListaServiziPerRepartoFiltroView, and Monitor subscribes to smart-card removal. The remaining
 * private fields and plain auto-properties raise no notification.
 */
namespace GestionePuntiAddebito.VVModel
{
  #region VistaModello

  public partial class GestionePuntiAddebitoVVM : Libreria.ZENRELORModel
  {
    #region ProprietÃ 

    #region Comandi

    /// <summary>
    /// The command properties have private setters, so only code inside this class can assign them;
    /// each stays null until the class assigns it, and a control bound to a null command has no
    /// action to run.
    /// </summary>
    public Controlli.Command.DelegateCommand ChiudiCommand{ get; private set; }
    public Controlli.Command.DelegateCommand EsciCommand{ get; private set; }
    public Controlli.Command.DelegateCommand SalvaLayoutCommand { get; private set; }

    public Controlli.Command.DelegateCommand CaricaServiziRepartoCommand { get; private set; }

    public Controlli.Command.DelegateCommand CaricaServizioCommand { get; private set; }

    public Controlli.Command.DelegateCommand SelezionaOspiteCameraCommand { get; private set; }

    public Controlli.Command.DelegateCommand CaricaOrdinatoDettaglioCommand { get; private set; }

    public Controlli.Command.DelegateCommand RisorseCommand { get; private set; }
    public Controlli.Command.DelegateCommand RisorseSpostaCommand { get; private set; }
    public Controlli.Command.DelegateCommand ServizioTrovaCommand { get; private set; }

    public Controlli.Command.DelegateCommand StampaOrdinatoCommand { get; private set; }

    public Controlli.Command.DelegateCommand LotteriaScontriniCommand { get; private set; }

    public Controlli.Command.DelegateCommand SelezionaRaggruppamentoCommand { get; private set; }

    public Controlli.Command.DelegateCommand SelezionaCartaCommand { get; private set; }

    /// <summary>
    /// This command is exposed only through the ICommand contract, so bindings and callers can use
    /// just Execute, CanExecute and CanExecuteChanged, and any ICommand implementation can be
    /// stored here.
    /// </summary>
    public System.Windows.Input.ICommand RegistratoreCassaCommand { get; private set; }

    public Controlli.Command.DelegateCommand RegistratoreCassaTipoIncassoCommand { get; private set; }

    public Controlli.Command.DelegateCommand RegistratoreCassaApriCommand { get; private set; }

    public Controlli.Command.DelegateCommand CoverManagerCommand { get; private set; }

    public Controlli.Command.DelegateCommand ParcheggioCommand { get; private set; }

    public Controlli.Command.DelegateCommand CaricaNoteCommand { get; private set; }

    public Controlli.Command.DelegateCommand CaricaOrdinatoNotaSelezionatoCommand { get; private set; }
    public Controlli.Command.DelegateCommand ControllaCanaleCommand { get; private set; }

    /// <summary>
    /// Typed as ICommand, like the cash-register command above, so only the interface members are
    /// reachable through this property.
    /// </summary>
    public System.Windows.Input.ICommand TavoliSceltaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliSceltaConfermaCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliOrdinazioneSeparaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliOrdinazioneRiepilogoComandeCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliOrdinazioneEmissioneContoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliOrdinazioneCancellaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliOrdinazioneNoteCommand { get; private set; }
    /// <summary>
    /// The modify and follow-up ordering commands are declared as ICommand, unlike their
    /// neighbouring DelegateCommand properties, so callers cannot reach DelegateCommand-specific
    /// members through them.
    /// </summary>
    public System.Windows.Input.ICommand TavoliOrdinazioneModificaCommand { get; private set; }
    public System.Windows.Input.ICommand TavoliOrdinazioneSegueCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliCameriereCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliCameriereCancellaCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliContoOpenTipoDocumentoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoTipoDocumentoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioAggiungiCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioTrovaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioSelezionaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioComuneTrovaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoIntestatarioComuneSelezionaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoSospesoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoSospesoAggiungiCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoSospesoTrovaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoSospesoSelezionaCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliContoTipiIncassoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoNoteCommand { get; private set; }
    /// <summary>
    /// The print command is also exposed as ICommand, while the other bill commands around it are
    /// DelegateCommand.
    /// </summary>
    public System.Windows.Input.ICommand TavoliContoStampaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoTipiIncassoConfermaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoTipiIncassoEsciCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliContoOpenSospesiTipoClienteHotelCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliContoSospesiTipoClienteHotelCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliCanaleCancellaCommand { get; private set; }

    public Controlli.Command.DelegateCommand TavoliDividiContoContoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoAddebitoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoSalvaCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoUnisciCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoScaricoCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoPariCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoPariDividiCommand { get; private set; }
    public Controlli.Command.DelegateCommand TavoliDividiContoPariConfermaCommand { get; private set; }

    #endregion

    #region Proprieta

    /// <summary>
    /// Private instance of the data-access provider type; no property exposes it, so only the
    /// class's own members can use it.
    /// </summary>
    private GestionePuntiAddebito.DataAccess.GestionePuntiAddebitoProvider provider;

    /// <summary>
    /// Public field holding a last-in, first-out stack of user controls, so the control pushed most
    /// recently is the first one Pop or Peek returns; as a field it raises no change notification.
    /// </summary>
    public System.Collections.Generic.Stack<System.Windows.Controls.UserControl> ListaUC;

    private System.Windows.Visibility visibilityregistratorecassa;
    /// <summary>
    /// Visibility's zero value is Visible, so until this is assigned the bound element shows;
    /// setting Collapsed or Hidden notifies the view at once.
    /// </summary>
    public System.Windows.Visibility VisibilityRegistratoreCassa
    {
      get { return visibilityregistratorecassa; }
      set { visibilityregistratorecassa = value; base.OnPropertyChanged("VisibilityRegistratoreCassa"); }
    }

    /// <summary>
    /// Auto-property with no change notification, so a view bound to it does not see a new value
    /// assigned after the binding first reads it.
    /// </summary>
    public LibreriaModelStampe.Model.RispostaRT RispostaRT { get; set; }

    /// <summary>
    /// Private reference to a WSceltaCamera instance; nothing here exposes it, and it is null until
    /// assigned.
    /// </summary>
    private WSceltaCamera wsceltacamera;

    /// <summary>
    /// Public flag initialised to false; as an auto-property it raises no PropertyChanged event
    /// when it flips.
    /// </summary>
    public bool swsceltacarta { get; set; } = false;

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Risorse> listarisorse;
    /// <summary>
    /// The list setters replace the reference and notify; in-place Add or Remove on the current
    /// collection notifies through CollectionChanged instead, and each list is null until first
    /// assigned, so a bound list shows nothing before then.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Risorse> ListaRisorse
    {
      get { return listarisorse; }
      set { listarisorse = value; base.OnPropertyChanged("ListaRisorse"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Strutturericettive> listastrutturericettive;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Strutturericettive> ListaStruttureRicettive
    {
      get { return listastrutturericettive; }
      set { listastrutturericettive = value; base.OnPropertyChanged("ListaStruttureRicettive"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Puntiaddebito> listapuntiaddebito;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Puntiaddebito> ListaPuntiAddebito
    {
      get { return listapuntiaddebito; }
      set { listapuntiaddebito = value; base.OnPropertyChanged("ListaPuntiAddebito"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> listaservizi;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> ListaServizi
    {
      get { return listaservizi; }
      set { listaservizi = value; base.OnPropertyChanged("ListaServizi"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> listaservizireparti;
    /// <summary>
    /// Same element type as ListaServizi but a separate reference; assigning the same collection
    /// instance to both would make changes through one visible through the other.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> ListaServiziReparti
    {
      get { return listaservizireparti; }
      set { listaservizireparti = value; base.OnPropertyChanged("ListaServiziReparti"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Menu> listamenu;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Menu> ListaMenu
    {
      get { return listamenu; }
      set { listamenu = value; base.OnPropertyChanged("ListaMenu"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> listareparti;
    public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaReparti
    {
      get { return listareparti; }
      set { listareparti = value; base.OnPropertyChanged("ListaReparti"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> listaserviziperreparto;
    /// <summary>
    /// Replacing this list does not touch ServizioPerRepartoCorrente, so the current item can still
    /// point at an object that is no longer in the new list.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> ListaServiziPerReparto
    {
      get { return listaserviziperreparto; }
      set { listaserviziperreparto = value; base.OnPropertyChanged("ListaServiziPerReparto"); }
    }

    private GestionePuntiAddebito.Model.ServiziReparti servizioperrepartocorrente;
    /// <summary>
    /// Stores the selected service independently of the lists; the setter does not check that the
    /// value belongs to ListaServiziPerReparto.
    /// </summary>
    public GestionePuntiAddebito.Model.ServiziReparti ServizioPerRepartoCorrente
    {
      get { return servizioperrepartocorrente; }
      set { servizioperrepartocorrente = value; base.OnPropertyChanged("ServizioPerRepartoCorrente"); }
    }

    /// <summary>
    /// Public field, not a property, so replacing it raises no notification; the
    /// DescrizioneServizioFiltro setter reads it directly, so it must refer to a view before the
    /// filter text is first set.
    /// </summary>
    public System.ComponentModel.ICollectionView ListaServiziPerRepartoFiltroView;

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> listaserviziperrepartofiltro;
    /// <summary>
    /// Collection behind the filtered service list; an ICollectionView built over it keeps wrapping
    /// the old instance if this property is later replaced.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.ServiziReparti> ListaServiziPerRepartoFiltro
    {
      get { return listaserviziperrepartofiltro; }
      set { listaserviziperrepartofiltro = value; base.OnPropertyChanged("ListaServiziPerRepartoFiltro"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Ordinato> listaordinato;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Ordinato> ListaOrdinato
    {
      get { return listaordinato; }
      set { listaordinato = value; base.OnPropertyChanged("ListaOrdinato"); }
    }

    private GestionePuntiAddebito.Model.Ordinato ordinatocorrente;
    /// <summary>
    /// OrdinatoCorrente and OrdinatoDettaglioCorrente share the Ordinato type but are independent
    /// references, so changing one does not update the other.
    /// </summary>
    public GestionePuntiAddebito.Model.Ordinato OrdinatoCorrente
    {
      get { return ordinatocorrente; }
      set { ordinatocorrente = value; base.OnPropertyChanged("OrdinatoCorrente"); }
    }

    private GestionePuntiAddebito.Model.Ordinato ordinatodettagliocorrente;
    public GestionePuntiAddebito.Model.Ordinato OrdinatoDettaglioCorrente
    {
      get { return ordinatodettagliocorrente; }
      set { ordinatodettagliocorrente = value; base.OnPropertyChanged("OrdinatoDettaglioCorrente"); }
    }

    private GestionePuntiAddebito.Model.Annotazioni annotazionecorrente;
    public GestionePuntiAddebito.Model.Annotazioni AnnotazioneCorrente
    {
      get { return annotazionecorrente; }
      set { annotazionecorrente = value; base.OnPropertyChanged("AnnotazioneCorrente"); }
    }

    private GestionePuntiAddebito.Model.Addebitiannotazioni ordinatonotacorrente;
    /// <summary>
    /// Note entry held apart from OrdinatoNotaSelezionatoCorrente below; both are
    /// Addebitiannotazioni, and each setter notifies only for itself.
    /// </summary>
    public GestionePuntiAddebito.Model.Addebitiannotazioni OrdinatoNotaCorrente
    {
      get { return ordinatonotacorrente; }
      set { ordinatonotacorrente = value; base.OnPropertyChanged("OrdinatoNotaCorrente"); }
    }

    private GestionePuntiAddebito.Model.Addebitiannotazioni ordinatonotaselezionatocorrente;
    /// <summary>
    /// Second note reference, stored and notified separately from OrdinatoNotaCorrente.
    /// </summary>
    public GestionePuntiAddebito.Model.Addebitiannotazioni OrdinatoNotaSelezionatoCorrente
    {
      get { return ordinatonotaselezionatocorrente; }
      set { ordinatonotaselezionatocorrente = value; base.OnPropertyChanged("OrdinatoNotaSelezionatoCorrente"); }
    }

    private GestionePuntiAddebito.Model.ParametriGestione parametrigestionecorrente;
    /// <summary>
    /// Single current parameters object; replacing it notifies bindings on this property, while
    /// changes to its own members notify only if that type raises its own events.
    /// </summary>
    public GestionePuntiAddebito.Model.ParametriGestione ParametriGestioneCorrente
    {
      get { return parametrigestionecorrente; }
      set { parametrigestionecorrente = value; base.OnPropertyChanged("ParametriGestioneCorrente"); }
    }

    private int risorsarepartocorrente;
    /// <summary>
    /// Integer with no null state, so it reads 0 until assigned.
    /// </summary>
    public int RisorsaRepartoCorrente
    {
      get { return risorsarepartocorrente; }
      set { risorsarepartocorrente = value; base.OnPropertyChanged("RepartoCorrente"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.StampantiRuoli> listastampantiruoli;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.StampantiRuoli> ListaStampantiRuoli
    {
      get { return listastampantiruoli; }
      set { listastampantiruoli = value; base.OnPropertyChanged("ListaStampantiRuoli"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.EntitaAddebito> listaentitaaddebito;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.EntitaAddebito> ListaEntitaAddebito
    {
      get { return listaentitaaddebito; }
      set { listaentitaaddebito = value; base.OnPropertyChanged("ListaEntitaAddebito"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacanali;
    public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCanali
    {
      get { return listacanali; }
      set { listacanali = value; base.OnPropertyChanged("ListaCanali"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.GestionePuntiAddebito> listagestionepuntiaddebito;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.GestionePuntiAddebito> ListaGestionePuntiAddebito
    {
      get { return listagestionepuntiaddebito; }
      set { listagestionepuntiaddebito = value; base.OnPropertyChanged("ListaGestionePuntiAddebito"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> listacomandetutte;
    /// <summary>
    /// Full list of Addebiti paired with ListaComandeTutteView below; the view keeps wrapping
    /// whatever collection it was created over, so replacing this list does not rebuild the view.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> ListaComandeTutte
    {
      get { return listacomandetutte; }
      set { listacomandetutte = value; base.OnPropertyChanged("ListaComandeTutte"); }
    }

    private System.ComponentModel.ICollectionView listacomandetutteview;
    /// <summary>
    /// Stored view over the orders list; assigning a new view notifies the binding, which then
    /// shows that view's sorting, grouping or filtering.
    /// </summary>
    public System.ComponentModel.ICollectionView ListaComandeTutteView
    {
      get { return listacomandetutteview; }
      set { listacomandetutteview = value; base.OnPropertyChanged("ListaComandeTutteView"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Camerieri> listacamerieri;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Camerieri> ListaCamerieri
    {
      get { return listacamerieri; }
      set { listacamerieri = value; base.OnPropertyChanged("ListaCamerieri"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Codiciiva> listacodiciiva;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Codiciiva> ListaCodiciIva
    {
      get { return listacodiciiva; }
      set { listacodiciiva = value; base.OnPropertyChanged("ListaCodiciIva"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipidocumenti;
    public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiDocumenti
    {
      get { return listatipidocumenti; }
      set { listatipidocumenti = value; base.OnPropertyChanged("ListaTipiDocumenti"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaintestatari;
    public System.Collections.ObjectModel.ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaIntestatari
    {
      get { return listaintestatari; }
      set { listaintestatari = value; base.OnPropertyChanged("ListaIntestatari"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.ContiHotel> listaconti;
    /// <summary>
    /// List of hotel accounts from the print library model, replaced as a whole through the
    /// notifying setter.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.ContiHotel> ListaConti
    {
      get { return listaconti; }
      set { listaconti = value; base.OnPropertyChanged("ListaConti"); }
    }

    private int rigocontodettaglio;
    /// <summary>
    /// Integer row value, 0 until assigned; the setter applies no range check against any list.
    /// </summary>
    public int RigoContoDettaglio
    {
      get { return rigocontodettaglio; }
      set { rigocontodettaglio = value; base.OnPropertyChanged("RigoContoDettaglio"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Tipiincassi> listatipiincassi;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Tipiincassi> ListaTipiIncassi
    {
      get { return listatipiincassi; }
      set { listatipiincassi = value; base.OnPropertyChanged("ListaTipiIncassi"); }
    }

    private GestionePuntiAddebito.Model.Tipiincassi tipoincassocorrente;
    /// <summary>
    /// Current payment type, stored without checking that it is an element of ListaTipiIncassi.
    /// </summary>
    public GestionePuntiAddebito.Model.Tipiincassi TipoIncassoCorrente
    {
      get { return tipoincassocorrente; }
      set { tipoincassocorrente = value; base.OnPropertyChanged("TipoIncassoCorrente"); }
    }

    private GestionePuntiAddebito.Model.Cassaincassi cassaincassocorrente;
    /// <summary>
    /// Current cash-collection record, independent of TipoIncassoCorrente; setting one leaves the
    /// other unchanged.
    /// </summary>
    public GestionePuntiAddebito.Model.Cassaincassi CassaIncassoCorrente
    {
      get { return cassaincassocorrente; }
      set { cassaincassocorrente = value; base.OnPropertyChanged("CassaIncassoCorrente"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Clifor> listaclientifornitori;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Clifor> ListaClientiFornitori
    {
      get { return listaclientifornitori; }
      set { listaclientifornitori = value; base.OnPropertyChanged("ListaClientiFornitori"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipiclientihotel;
    public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiClientiHotel
    {
      get { return listatipiclientihotel; }
      set { listatipiclientihotel = value; base.OnPropertyChanged("ListaTipiClientiHotel"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Annotazioni> listaannotazioni;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Annotazioni> ListaAnnotazioni
    {
      get { return listaannotazioni; }
      set { listaannotazioni = value; base.OnPropertyChanged("ListaAnnotazioni"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> listadividicontotutto;
    /// <summary>
    /// ListaDividiContoTutto and ListaDividiContoDettaglio hold Addebiti separately, so moving an
    /// item between them means removing it from one collection and adding it to the other.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> ListaDividiContoTutto
    {
      get { return listadividicontotutto; }
      set { listadividicontotutto = value; base.OnPropertyChanged("ListaDividiContoTutto"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> listadividicontodettaglio;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> ListaDividiContoDettaglio
    {
      get { return listadividicontodettaglio; }
      set { listadividicontodettaglio = value; base.OnPropertyChanged("ListaDividiContoDettaglio"); }
    }

    private GestionePuntiAddebito.Model.Addebiti dividicontodettagliocorrente;
    /// <summary>
    /// Current row within the split-bill detail; the setter does not check that it belongs to
    /// ListaDividiContoDettaglio.
    /// </summary>
    public GestionePuntiAddebito.Model.Addebiti DividiContoDettaglioCorrente
    {
      get { return dividicontodettagliocorrente; }
      set { dividicontodettagliocorrente = value; base.OnPropertyChanged("DividiContoDettaglioCorrente"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> listadividicontopari;
    /// <summary>
    /// List of Tabelle entries used for the even-split choices, replaced as a whole through the
    /// setter.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaDividiContoPari
    {
      get { return listadividicontopari; }
      set { listadividicontopari = value; base.OnPropertyChanged("ListaDividiContoPari"); }
    }

    private string descrizioneserviziofiltro;
    /// <summary>
    /// Filter text for the service list; it is stored first, so the predicate reads the new text
    /// when the view re-evaluates.
    /// </summary>
    public string DescrizioneServizioFiltro
    {
      get { return descrizioneserviziofiltro; }
      // Assigning Filter on a WPF collection view makes it refresh, so re-assigning
      // ListaServiziPerRepartoFiltroDati, even the same predicate, re-runs it over every item with
      // the new text; if ListaServiziPerRepartoFiltroView is null, this line throws before
      // PropertyChanged is raised.
      set { descrizioneserviziofiltro = value; ListaServiziPerRepartoFiltroView.Filter = ListaServiziPerRepartoFiltroDati; base.OnPropertyChanged("DescrizioneServizioFiltro"); }
    }

    private System.Windows.Threading.DispatcherTimer refreshtimer;
    /// <summary>
    /// DispatcherTimer runs its Tick handlers on the dispatcher thread; the setter does not stop a
    /// previous timer, and a started DispatcherTimer keeps firing until Stop is called, even after
    /// the property points at another one.
    /// </summary>
    public System.Windows.Threading.DispatcherTimer RefreshTimer
    {
      get { return refreshtimer; }
      set { refreshtimer = value; base.OnPropertyChanged("RefreshTimer"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<GestioneAnagrafica.Model.Comuni> listaintestataricomuni;
    /// <summary>
    /// Separate list for the municipalities of account holders, of the GestioneAnagrafica Comuni
    /// type, unrelated to ListaIntestatari's own collection.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaIntestatariComuni
    {
      get { return listaintestataricomuni; }
      set { listaintestataricomuni = value; base.OnPropertyChanged("ListaIntestatariComuni"); }
    }

    /// <summary>
    /// Auto-property flag, false by default and without change notification.
    /// </summary>
    public bool swLetturaCarta { get; set; }

    private System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> listaaddebitientitaaddebito;
    public System.Collections.ObjectModel.ObservableCollection<GestionePuntiAddebito.Model.Addebiti> ListaAddebitiEntitaAddebito
    {
      get { return listaaddebitientitaaddebito; }
      set { listaaddebitientitaaddebito = value; base.OnPropertyChanged("ListaAddebitiEntitaAddebito"); }
    }

    private System.Collections.ObjectModel.ObservableCollection<string> listastampantiinstallate;
    /// <summary>
    /// Plain printer names as strings; replacing the list notifies, while item changes notify
    /// through the collection itself.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<string> ListaStampantiInstallate
    {
      get { return listastampantiinstallate; }
      set { listastampantiinstallate = value; base.OnPropertyChanged("ListaStampantiInstallate"); }
    }

    private string lotteriascontrinicodice;
    /// <summary>
    /// Code string bound to the view; stored as given, with no trimming or validation in the
    /// setter.
    /// </summary>
    public string LotteriaScontriniCodice
    {
      get { return lotteriascontrinicodice; }
      set { lotteriascontrinicodice = value; base.OnPropertyChanged("LotteriaScontriniCodice"); }
    }

    private PCSC.Monitoring.ISCardMonitor monitor;

    /// <summary>
    /// Wraps the PC/SC card monitor so that assigning it also wires up card-removal handling.
    /// </summary>
    public PCSC.Monitoring.ISCardMonitor Monitor
    {
      get { return monitor; }
      set
      {
        // The field is stored before subscribing, so the handler can read Monitor as soon as it
        // starts.
        monitor = value;

        // On each non-null assignment Monitor_CardRemoved is attached to CardRemoved, and nothing
        // is detached from an earlier monitor; the same instance assigned twice gets two
        // subscriptions, and null only clears the field. No PropertyChanged is raised here.
        if (monitor != null)
          monitor.CardRemoved += Monitor_CardRemoved;
      }
    }

    /// <summary>
    /// Private string kept for the class's own use and never exposed through a property.
    /// </summary>
    private string covermanagerapikey;
    /// <summary>
    /// Reservations from the CoverManager model of LibreriaWS, held privately;
    /// ListaPrenotazioniCMView below is a public field, so replacing that view raises no
    /// notification.
    /// </summary>
    private System.Collections.ObjectModel.ObservableCollection<LibreriaWS.Models.CoverManager.Reserv> listaprenotazionicm;
    public System.ComponentModel.ICollectionView ListaPrenotazioniCMView;
    /// <summary>
    /// Current reservation, held without a property and therefore never announced to the view.
    /// </summary>
    private LibreriaWS.Models.CoverManager.Reserv prenotazionicmcorrente;

    /// <summary>
    /// Private lists of Libreria.Model.tabelle, reachable only from inside this class.
    /// </summary>
    private System.Collections.ObjectModel.ObservableCollection<Libreria.Model.tabelle> listaassegnazionicm;
    private System.Collections.ObjectModel.ObservableCollection<Libreria.Model.tabelle> listastaticm;
    /// <summary>
    /// Three private flags that start false because bool defaults to false; they have no
    /// properties, so changes to them are invisible to bindings.
    /// </summary>
    private bool swcancellatecm;
    private bool swattivecm;
    private bool swchiusecm;

    #endregion

    #endregion
  }

  #endregion
}
