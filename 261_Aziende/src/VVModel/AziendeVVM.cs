/*
 * Backs the company screens. It holds the current company and, for each dependent section, a
 * current record and a list, together with the lookup lists and commands the pages bind to. In
 * most sections the same steps repeat: a Carica method loads the list through the provider, a
 * Nuovo command builds a record linked to its parent, and a VediPage method swaps a saved record
 * for its Clone and shows the edit page. Aggiorna then saves and calls Esci, and Cancella asks for
 * confirmation, deletes and leaves the page. Pages sit on the ListaUC stack: Esci rebuilds the
 * button panel from the page left on top, and dctUCPannello records, per PannelloAttivo name,
 * whether a save stays on the page. Page lookups load on the first visit and are kept,
 * RicercaAziende switches the global company and activity, and a few actions print reports, fill a
 * PDF form or run an external validator and copy its CSV results into entity records.
 */
using Controlli;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows;
using Controlli.Command;
using System.Windows.Controls;
using Aziende.DataAccess;
using Aziende.Model;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using GestioneAnagrafica.Model;
using System.Collections;

using System.ComponentModel;
using System.Windows.Controls.Primitives;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using System.Collections.Concurrent;
using LibreriaPaghe;
using GestioneAnagrafica.VVModel;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Security.Cryptography;
using GestioneAnagrafica.DataAccess;
using System.Linq;
using System.Xml.Serialization;
using static System.Net.Mime.MediaTypeNames;
using static Libreria.GestioneDB;
using static Libreria.GestioneTabelle.GestoreTabelle;
using GestioneAnagrafica;
using Main;
using Main.DataAccess;
using System.Windows.Data;
using Aziende.Model.Addons;
using System.IO;
using System.Diagnostics;
using Aziende;
using static Libreria.FunzioniNumeriche;
using static Libreria.InfoGlobali;
using static Libreria.Varie;
using System.Windows.Media.TextFormatting;
using static System.DateTime;
using ControlliTelematici.Model;
using static Aziende.VVModel.AziendeVVM;
using ControlliTelematici;
using Microsoft.Win32;
using System.Linq.Expressions;
using System.Threading;
using System.Windows.Input;
using LibreriaPDF;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : Libreria.ZENRELORModel
    {
        private ObservableCollection<Aziende.Model.Testalistinoparcella> listinicedolini;
        /// <summary>
        /// Each notifying property raises OnPropertyChanged with bridator own name as a string literal.
        /// If the property is renamed, the string must be renamed with it, or WPF bindings stop
        /// refreshing when a new collection is assigned.
        /// </summary>
        public ObservableCollection<Testalistinoparcella> ListiniCedolini { get => listinicedolini; set { listinicedolini = value; OnPropertyChanged("ListiniCedolini"); } }
        /// <summary>
        /// These auto-properties raise no change notification. A binding reads them once, so a new
        /// collection assigned after the view has bound will not appear on screen. Adding and
        /// removing items still shows, because ObservableCollection raises bridator own collection
        /// events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaDocumentiEC { get; set; }
        public ObservableCollection<Tabelle> ListaTipiDocumento { get; set; }
        public ObservableCollection<Tabelle> Questure { get; set; }
        public ObservableCollection<Tabelle> ListaMotiviPermessoEC { get; set; }

        private bool swmodificacontratto;
        public bool swModificaContratto { get { return swmodificacontratto; } set { swmodificacontratto = value; OnPropertyChanged("swModificaContratto"); } }
        /// <summary>
        /// Filled once by the constructor, together with ListaRegimiFiscaliFE and
        /// ListaFondiSolidarieta. These properties have no change notification, so a list assigned
        /// after the view has bound would not appear; here they are assigned only in the
        /// constructor.
        /// </summary>
        public ObservableCollection<Tabelle> ListaUfficioDogane { get; set; }
        public ObservableCollection<Tabelle> ListaRegimiFiscaliFE { get; set; }
        public ObservableCollection<Tabelle> ListaFondiSolidarieta { get; set; }
        private ObservableCollection<Tabelle> tipilavorice;

        /// <summary>
        /// Built by RichiamoAppalti on the first visit only, with codes "1" to "5" and no blank
        /// entry. Because the setter notifies, a combo that is already bound picks up that first
        /// assignment.
        /// </summary>
        public ObservableCollection<Tabelle> TipiLavoriCE { get { return tipilavorice; } set { tipilavorice = value; OnPropertyChanged("TipiLavoriCE"); } }
        private ObservableCollection<Tabelle> tipifatturazioneparcellazione;

        /// <summary>
        /// Built by RichiamoDatiParcellazione the first time the billing page opens. It starts with
        /// a blank code so the period can be left unset, followed by M, B, T, S and A.
        /// </summary>
        public ObservableCollection<Tabelle> TipiFatturazioneParcellazione { get { return tipifatturazioneparcellazione; } set { tipifatturazioneparcellazione = value; OnPropertyChanged("TipiFatturazioneParcellazione"); } }
        private ObservableCollection<Tabelle> tipiritenutaacconto;

        /// <summary>
        /// Also built by RichiamoDatiParcellazione. Its blank entry carries Id 2, and Ids 0 and 1
        /// are the two real choices, so a binding on Id sees 2, not 0, as the empty choice.
        /// </summary>
        public ObservableCollection<Tabelle> TipiRitenutaAcconto { get { return tipiritenutaacconto; } set { tipiritenutaacconto = value; OnPropertyChanged("TipiRitenutaAcconto"); } }

        /// <summary>
        /// Filled by the constructor with three fixed entries. Their Id values 0, 1 and 2 are what
        /// a bound record stores.
        /// </summary>
        public ObservableCollection<TipiPresenze> LTipiPresenze { get; set; }
        private ObservableCollection<Aziende.Model.Aziendeenti> casseedili;
        /// <summary>
        /// Replaced by two loaders. CaricaDatiAziendeAppaltiCommesse calls GetCasseEdiliAzienda
        /// with no argument, and CaricaCasseEdili calls CaricaCasseEdiliAzienda with the current
        /// company Id, so whichever ran last decides what the view lists.
        /// </summary>
        public ObservableCollection<Aziende.Model.Aziendeenti> CasseEdili { get => casseedili; set { casseedili = value; OnPropertyChanged("CasseEdili"); } }

        private Aziende.Model.Codicidm codicedmcorrente;
        public Aziende.Model.Codicidm CodiceDmCorrente { get => codicedmcorrente; set { codicedmcorrente = value; OnPropertyChanged("CodiceDmCorrente"); } }

        private Aziende.Model.Aziendeentiintegrazioni integrazionecorrente;
        /// <summary>
        /// Record being edited on the integrations page. NuovoEnteIntegrazione creates it linked to
        /// the current entity. A successful save or delete sets it back to null, which disables
        /// both the save and the delete command until another row is chosen or created.
        /// </summary>
        public Aziende.Model.Aziendeentiintegrazioni IntegrazioneCorrente { get => integrazionecorrente; set { integrazionecorrente = value; OnPropertyChanged("IntegrazioneCorrente"); } }

        private ObservableCollection<Aziende.Model.Aziendeentiintegrazioni> integrazionidm;
        /// <summary>
        /// Loaded by CaricaDatiAziendeEnti. As an auto-property it does not notify, so a page bound
        /// before that call keeps showing the earlier list.
        /// </summary>
        public ObservableCollection<Aziende.Model.Codicidm> CodiciDM { get; set; }
        /// <summary>
        /// Reloaded from the provider after every integration save or delete, and after
        /// RiduzioneEdili and ArretratiFondoResiduale, so the grid shows the rows the provider
        /// holds at that point.
        /// </summary>
        public ObservableCollection<Aziende.Model.Aziendeentiintegrazioni> IntegrazioniDM { get => integrazionidm; set { integrazionidm = value; OnPropertyChanged("IntegrazioniDM"); } }

        private Aziende.Model.Aziendeentireferenteunico aziendeentireferenteunicocorrente;
        private ObservableCollection<Aziende.Model.Aziendeentireferenteunico> listaaziendeentireferenteunico;
        /// <summary>
        /// Single-referent record being edited. NuovoEntiReferente creates one tied to the current
        /// entity Id, and a successful save or delete clears it to null.
        /// </summary>
        public Aziende.Model.Aziendeentireferenteunico AziendeEntiReferenteUnicoCorrente { get => aziendeentireferenteunicocorrente; set { aziendeentireferenteunicocorrente = value; OnPropertyChanged("AziendeEntiReferenteUnicoCorrente"); } }
        public ObservableCollection<Aziende.Model.Aziendeentireferenteunico> ListaAziendeEntiReferenteUnico { get => listaaziendeentireferenteunico; set { listaaziendeentireferenteunico = value; OnPropertyChanged("ListaAziendeEntiReferenteUnico"); } }

        /// <summary>
        /// Button panel shared by every company page. NuovaAziende, Esci, CreaPannelloAziende and
        /// the page methods use it without a null check, so it must be assigned before any of them
        /// runs.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        
        /// <summary>
        /// Name of the button panel currently shown. It is the key looked up in dctUCPannello, so
        /// the value it holds when a save runs decides whether the page stays open.
        /// </summary>
        private string PannelloAttivo { get; set; }
        private double altezzapannello;
        /// <summary>
        /// Contract page pushed by VediPageAziendeAppalti. AggiornaAziendeAppalti reads the
        /// contracting body back from its AnagrafeAppaltante control, so a contract save depends on
        /// that method having set this reference first.
        /// </summary>
        public UCAziendeAppalti ucappalto;
        /// <summary>
        /// Navigation stack of pages. The item returned by Peek is the page on screen, and Esci
        /// chooses which button panel to rebuild from the page left on top after leaving one.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public double AltezzaPannello { get => altezzapannello; set { altezzapannello = value; OnPropertyChanged("AltezzaPannello"); } }
        public DelegateCommand NuovaAziendeCommand { get; private set; }
        public DelegateCommand RicercaAziendeCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCommand { get; private set; }
        public DelegateCommand CancellaAziendeCommand { get; private set; }
        public DelegateCommand DomiciliazioneAttiAziendeCommand { get; private set; }
        public DelegateCommand CancDomiciliazioneAttiAziendeCommand { get; private set; }
        public DelegateCommand CambiaAnagraficaAziendaCommand { get; private set; }
        public DelegateCommand NuovoAziendeCSCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCSCommand { get; private set; }
        public DelegateCommand CancellaAziendeCSCommand { get; private set; }
        public DelegateCommand AllegatiCSCommand { get; private set; }
        public DelegateCommand NuovoAziendeDACommand { get; private set; }
        public DelegateCommand AggiornaAziendeDACommand { get; private set; }
        public DelegateCommand CancellaAziendeDACommand { get; private set; }
        public DelegateCommand NuovoAziendeCCCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCCCommand { get; private set; }
        public DelegateCommand CancellaAziendeCCCommand { get; private set; }
        public DelegateCommand NuovoAziendeCantieriCommand { get; private set; }
        public DelegateCommand AggiornaAziendeCantieriCommand { get; private set; }
        public DelegateCommand CancellaAziendeCantieriCommand { get; private set; }
        public DelegateCommand NuovoAziendeAppaltiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAppaltiCommand { get; private set; }
        public DelegateCommand CancellaAziendeAppaltiCommand { get; private set; }
        public DelegateCommand NuovoAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand CancellaAziendeAppaltiCommesseCommand { get; private set; }
        public DelegateCommand NuovoAziendeEntiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeEntiCommand { get; private set; }
        public DelegateCommand CancellaAziendeEntiCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeEntiCommand { get; private set; }
        public DelegateCommand IntegrazioneEntiCommand { get; private set; }
        public DelegateCommand NuovoEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand AggiornaEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand CancellaEnteIntegrazioneCommand { get; private set; }
        public DelegateCommand EsciIntegrazioneCommand { get; private set; }
        public DelegateCommand AziendeEntiReferenteCommand { get; private set; }
        public DelegateCommand NuovoEntiReferenteCommand { get; private set; }
        public DelegateCommand AggiornaEntiReferenteCommand { get; private set; }
        public DelegateCommand CancellaEntiReferenteCommand { get; private set; }
        public DelegateCommand AziendeEntiRecCarattCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailPosizioniCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailPosizioniAnniCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailArtigianiCommand { get; private set; }
        public DelegateCommand NuovoAziendeInailContributiCommand { get; private set; }
        public DelegateCommand AggiornaAziendeInailContributiCommand { get; private set; }
        public DelegateCommand CancellaAziendeInailContributiCommand { get; private set; }
        public DelegateCommand NuovoAziendeSediCommand { get; private set; }
        public DelegateCommand AggiornaAziendeSediCommand { get; private set; }
        public DelegateCommand CancellaAziendeSediCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeSediCommand { get; private set; }
        public DelegateCommand NuovoAziendeAttivitaCommand { get; private set; }
        public DelegateCommand AggiornaAziendeAttivitaCommand { get; private set; }
        public DelegateCommand CancellaAziendeAttivitaCommand { get; private set; }
        public DelegateCommand ComuneDAAziendeAttivitaCommand { get; private set; }
        public DelegateCommand RUAziendeAttivitaCommand { get; private set; }
        public DelegateCommand NuovoAziendeAACommand { get; private set; }
        public DelegateCommand AggiornaAziendeAACommand { get; private set; }
        public DelegateCommand CancellaAziendeAACommand { get; private set; }
        public DelegateCommand DuplicaAziendeAACommand { get; private set; }
        public DelegateCommand ObbligatoAziendeAACommand { get; private set; }
        public DelegateCommand CancObbligatoAziendeAACommand { get; private set; }
        public DelegateCommand DelegatoAziendeAACommand { get; private set; }
        public DelegateCommand CancDelegatoAziendeAACommand { get; private set; }
        /// <summary>
        /// Data access object received by the constructor. Every load, save and delete in this
        /// class goes through it.
        /// </summary>
        private AziendeProvider provider;
        private bool stackpanelboolProperty;

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lnaturagiuridica;
        /// <summary>
        /// These lookups for the general-data pages start null and are filled by the Richiamo
        /// methods on the first visit. The null test in those methods is what stops them from being
        /// read again on later visits.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LNaturaGiuridica { get => lnaturagiuridica; set { lnaturagiuridica = value; OnPropertyChanged("LNaturaGiuridica"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lformagiuridica;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LFormaGiuridica { get => lformagiuridica; set { lformagiuridica = value; OnPropertyChanged("LFormaGiuridica"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lstatosocieta;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LStatoSocieta { get => lstatosocieta; set { lstatosocieta = value; OnPropertyChanged("LStatoSocieta"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsituazioneimposta;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LSituazioneImposta { get => lsituazioneimposta; set { lsituazioneimposta = value; OnPropertyChanged("LSituazioneImposta"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacritericassa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCriteriCassa { get => listacritericassa; set { listacritericassa = value; OnPropertyChanged("ListaCriteriCassa"); } }
        private ObservableCollection<Aziende.Model.PianoDeiConti> lstrutturabilancio;
        public ObservableCollection<Aziende.Model.PianoDeiConti> LStrutturaBilancio { get => lstrutturabilancio; set { lstrutturabilancio = value; OnPropertyChanged("LStrutturaBilancio"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitigruppi;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiGruppi { get => lcespitigruppi; set { lcespitigruppi = value; OnPropertyChanged("LCespitiGruppi"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitispecie;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiSpecie { get => lcespitispecie; set { lcespitispecie = value; OnPropertyChanged("LCespitiSpecie"); } }
        private ObservableCollection<Aziende.Model.CespitiGruppi> lcespitispeciegruppi;
        public ObservableCollection<Aziende.Model.CespitiGruppi> LCespitiSpecieGruppi { get => lcespitispeciegruppi; set { lcespitispeciegruppi = value; OnPropertyChanged("LCespitiSpecieGruppi"); } }
        private ObservableCollection<Aziende.Model.Studio> lstudio;
        public ObservableCollection<Aziende.Model.Studio> LStudio { get => lstudio; set { lstudio = value; OnPropertyChanged("LStudio"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoversamentof24;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LTipoVersamentoF24 { get => ltipoversamentof24; set { ltipoversamentof24 = value; OnPropertyChanged("LTipoVersamentoF24"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsesso;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LSesso { get => lsesso; set { lsesso = value; OnPropertyChanged("LSesso"); } }
        /// <summary>
        /// These backing fields are public. Code that writes them directly skips OnPropertyChanged,
        /// so a bound control would not refresh; the matching properties do notify.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltiposoggetto;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipiindirizzi;
        public ObservableCollection<Aziende.Model.TAppoggio> lsediinail;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> lcarichprinevani;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ldatiporegistro;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ldatipoagevolazione;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiversamentiance;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> luoghiiscrizionenave;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LuoghiIscrizioneNavi { get => luoghiiscrizionenave; set { luoghiiscrizionenave = value; OnPropertyChanged("LuoghiIscrizioneNavi"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipinave;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiNave { get => tipinave; set { tipinave = value; OnPropertyChanged("TipiNave"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> classificazioninave;
        /// <summary>
        /// Unlike bridator neighbours, this setter raises no change notification. Bound controls show a
        /// newly assigned collection only if it is set before the binding first reads the property.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ClassificazioniNave { get => classificazioninave; set { classificazioninave = value; } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> caricherevisione;
        /// <summary>
        /// True while the button panel is usable. CreaPannelloAziende sets it, most Nuovo methods
        /// clear it after showing an edit page, and several save methods set it from dctUCPannello
        /// to decide whether to stay on the page or call Esci.
        /// </summary>
        public bool StackPanelBoolProperty
        {
            get { return stackpanelboolProperty; }
            set { stackpanelboolProperty = value; OnPropertyChanged("StackPanelBoolProperty"); }
        }

        /// <summary>
        /// Backing fields for the current record and the list of each section. Each pair is
        /// independent: the Carica methods replace a list, while the Nuovo and VediPage methods
        /// replace the current record.
        /// </summary>
        private Aziende.Model.Aziende aziendacorrente;
        private Aziende.Model.Aziendecarichprinevani aziendacscorrente;
        private ObservableCollection<Aziende.Model.Aziendecarichprinevani> laziendecs;
        /// <summary>
        /// Default view over LAziendeCS, created by CaricaDatiAziendeCS. DescrizFiltroCS installs
        /// its filter on this view, so the view must exist before that property is first set.
        /// </summary>
        public ICollectionView LAziendeCSView;
        private Aziende.Model.Aziendedatiannuali aziendadacorrente;
        private ObservableCollection<Aziende.Model.Aziendedatiannuali> laziendeda;
        private Aziende.Model.Conticorrenti aziendacccorrente;
        private ObservableCollection<Aziende.Model.Conticorrenti> laziendecc;
        private Aziende.Model.Aziendecantieri aziendacantierecorrente;
        private ObservableCollection<Aziende.Model.Aziendecantieri> laziendecantieri;
        private Aziende.Model.Aziendeappalto aziendaappaltocorrente;
        private ObservableCollection<Aziende.Model.Aziendeappalto> laziendeappalti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitace;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoentece;
        private Aziende.Model.Aziendeappaltocommessa aziendaappaltocommessacorrente;
        private ObservableCollection<Aziende.Model.Aziendeappaltocommessa> laziendeappalticommesse;
        private ObservableCollection<Province> lprovince;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lsituazione;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitafino2007;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lattivitada2007;
        private Aziende.Model.Aziendeenti aziendaentecorrente;
        private ObservableCollection<Aziende.Model.Aziendeenti> laziendeenti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipienti;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoposizioni;
        private ObservableCollection<Aziende.Model.Casseedili> lcasseedili;
        private Aziende.Model.Casseedili cassaedilecorrente;
        private Aziende.Model.Aziendeinailposizioni aziendainailposizionicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailposizioni> laziendeinailposizioni;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltipoinailposizioni;
        private Aziende.Model.Aziendeinailposizionianno aziendainailposizioniannicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailposizionianno> laziendeinailposizionianni;
        private Aziende.Model.Aziendeinailartigiani aziendainailartigianicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailartigiani> laziendeinailartigiani;
        private Aziende.Model.Aziendeinailcontributi aziendainailcontributicorrente;
        private ObservableCollection<Aziende.Model.Aziendeinailcontributi> laziendeinailcontributi;
        private Aziende.Model.Aziendesedi aziendasedecorrente;
        private ObservableCollection<Aziende.Model.Aziendesedi> laziendesedi;
        /// <summary>
        /// Default view over LAziendeSedi, created by CaricaDatiAziendeSedi. Both FiltroSedi and
        /// that reload attach LAziendeSediViewFiltroDescrizione to it.
        /// </summary>
        public ICollectionView LAziendeSediView;
        private string filtrosedi;
        private Aziende.Model.Aziendeattivita aziendaattivitacorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivita> laziendeattivita;
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2004;
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2007;
        private ObservableCollection<Aziende.Model.TAppoggio> latecofin2025;
        private ObservableCollection<Aziende.Model.Ufficifinanziari> lufficiiva;
        private ObservableCollection<Tabelle> ltipopatunilav;
        private ObservableCollection<Tabelle> ltipoattivitapaghe;
        private ObservableCollection<Tabelle> ltipostamparatei;
        private ObservableCollection<Aziende.Model.TAppoggio> lentibilaterali;
        private ObservableCollection<Aziende.Model.TAppoggio> lritenuteenti;
        /// <summary>
        /// View that FiltroAttivita filters with LAziendeAttivitaViewFiltroDescrizione. It must be
        /// assigned before FiltroAttivita is set, because that setter writes to its Filter
        /// property.
        /// </summary>
        public ICollectionView LAziendeAttivitaView;
        private string filtroattivita;
        private Aziende.Model.Aziendeattivitadatiannuali aziendaaacorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitadatiannuali> laziendeaa;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> lregimecontabile;
        private ObservableCollection<Tabelle> lperiodicitaiva;
        private ObservableCollection<Tabelle> lregimeiva;
        private ObservableCollection<Tabelle> lregimeagrario;
        private ObservableCollection<Tabelle> ltipoinviotelematico;
        private ObservableCollection<Tabelle> lmodelloivaannuale;
        private ObservableCollection<Tabelle> lmodelloredditi;
        private ObservableCollection<Tabelle> lintraperiodoacquisti;
        private ObservableCollection<Tabelle> lintraperiodovendite;
        private ObservableCollection<Tabelle> ltipoplafond;
        private Aziende.Model.Aziendeattivitacontratti aziendaaccorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitacontratti> laziendeac;
        private ObservableCollection<Aziende.Model.TAppoggio> lcontratti;
        public DelegateCommand NuovoAziendeACCommand { get; private set; }
        public DelegateCommand AggiornaAziendeACCommand { get; private set; }
        public DelegateCommand CancellaAziendeACCommand { get; private set; }
        private Aziende.Model.Aziendeattivitaenti aziendaaecorrente;
        private ObservableCollection<Aziende.Model.Aziendeattivitaenti> laziendeae;
        public DelegateCommand NuovoAziendeAECommand { get; private set; }
        public DelegateCommand AggiornaAziendeAECommand { get; private set; }
        public DelegateCommand CancellaAziendeAECommand { get; private set; }
        /// <summary>
        /// Single records, each with no list of bridator own.
        /// </summary>
        private Aziende.Model.Aziendeparcellazione datiparcellazione;
        private Aziende.Model.Anagraficadati770 dati770;
        private Aziende.Model.RiduzioneEdili riduzioneedilecorrente;

        private ObservableCollection<Aziende.Model.AziendeStampa> listaaziendestampa;

        #region Gestione Paghe (da importare)
        /// <summary>
        /// Lists for the payroll defaults of an activity. Most are built by the constructor;
        /// listastrutture and tipiintegrazioni are reloaded by RichiamoAttivitaRappLav for the
        /// current activity each time that page opens.
        /// </summary>
        private ObservableCollection<Tabelle> tipistagionali;
        private ObservableCollection<Tabelle> tipimaturazioneferie;
        private ObservableCollection<Tabelle> tipimaturazionepermessi;
        private ObservableCollection<Tabelle> tipisceltatfr;
        private ObservableCollection<Tabelle> tipiretribuzione;
        private ObservableCollection<Tabelle> tipiorarisettimanali;
        private ObservableCollection<Aziende.Model.VociPagaSelezioni> listastrutture;
        private ObservableCollection<Tabelle> listacentricosto;
        private ObservableCollection<Tabelle> tipiintegrazioni;
        private ObservableCollection<Tabelle> tipologiecontrattuali;
        private Aziendeinailartigianianno aziendainailartigianiannocorrente;
        private bool swmodificaaziendainailartigianianno;


        #endregion
        #region Studi di settore
        /// <summary>
        /// State of the studio roles page: the roles stored for the company, the role being edited
        /// and the role lookup. swabilitaruolo is reset after each save or delete.
        /// </summary>
        private ObservableCollection<Aziendestudio> lazienderuolistudio;
        private Aziendestudio aziendastudiocorrente;
        private ObservableCollection<Tabelle> listaruolistudio;
        private bool swabilitaruolo;
        private ObservableCollection<Aziende.Model.Aziendeinailposizioni> listaposizioniaccorpabili;
        /// <summary>
        /// Filled by RichiamoFE from the web service. fe and feanno hold the selection that
        /// SelezioneUtenteFE restores from the company's FEIdFE.
        /// </summary>
        private ObservableCollection<FE> listafe;
        private ObservableCollection<FEAnno> listafeanno;
        private FE fe;
        private FEAnno feanno;
        #endregion

        #region Liste

        public ObservableCollection<Tabelle> LTipoSoggetto
        {
            get { return ltiposoggetto; }
            set { ltiposoggetto = value; OnPropertyChanged("LTipoSoggetto"); }
        }

        public ObservableCollection<Tabelle> LTipiIndirizzi
        {
            get { return ltipiindirizzi; }
            set { ltipiindirizzi = value; OnPropertyChanged("LTipiIndirizzi"); }
        }

        public ObservableCollection<Comuni> ListaComuni { get; set; }

        /// <summary>
        /// Read once by the constructor. VediPageAziendeAppalti asks RicercaComuneProvider for the
        /// nations again when it feeds the contract's address control.
        /// </summary>
        public ObservableCollection<Comuni> ListaNazioni { get; set; }

        public ObservableCollection<TAppoggio> LSediInail
        {
            get { return lsediinail; }
            set { lsediinail = value; OnPropertyChanged("LSediInail"); }
        }

        public ObservableCollection<Tabelle> LCarichprineVani
        {
            get { return lcarichprinevani; }
            set { lcarichprinevani = value; OnPropertyChanged("LCarichprineVani"); }
        }

        public ObservableCollection<Tabelle> CaricheRevisione
        {
            get { return caricherevisione; }
            set { caricherevisione = value; OnPropertyChanged("CaricheRevisione"); }
        }

        public ObservableCollection<Tabelle> LDATipoRegistro
        {
            get { return ldatiporegistro; }
            set { ldatiporegistro = value; OnPropertyChanged("LDATipoRegistro"); }
        }

        public ObservableCollection<Tabelle> LDATipoAgevolazione
        {
            get { return ldatipoagevolazione; }
            set { ldatipoagevolazione = value; OnPropertyChanged("LDATipoAgevolazione"); }
        }

        public ObservableCollection<Tabelle> TipiVersamentiAnce
        {
            get { return tipiversamentiance; }
            set { tipiversamentiance = value; OnPropertyChanged("TipiVersamentiAnce"); }
        }

        #endregion

        #region Campi/Proprietà

        // Azienda Corrente - Aziende
        public Model.Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            // Replacing the company only notifies; no dependent list is reloaded here. The Carica
            // methods read AziendaCorrente.Id when they run, and RicercaAziende keeps the previous
            // value so ControlloUltimoNumero can still check it after the switch.
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }

        // Azienda Corrente - Cariche Sociali

        public Model.Aziendecarichprinevani AziendaCorrenteCS
        {
            get { return aziendacscorrente; }
            // The current item and bridator list are independent properties. Setting one does not
            // select or reload the other.
            set { aziendacscorrente = value; OnPropertyChanged("AziendaCorrenteCS"); }
        }


        /// <summary>
        /// Assigning a new list here does not update LAziendeCSView. CaricaDatiAziendeCS creates a
        /// fresh view right after assigning the list.
        /// </summary>
        public ObservableCollection<Model.Aziendecarichprinevani> LAziendeCS
        {
            get { return laziendecs; }
            set { laziendecs = value; OnPropertyChanged("LAziendeCS"); }
        }

        private string descrizfiltrocs { get; set; }

        public string DescrizFiltroCS
        {
            get { return descrizfiltrocs; }
            // Assigning Filter makes the view evaluate every row again, so each change of text
            // re-runs LAziendeCSViewFiltroDescrizione even though the same predicate is set again.
            // Empty text shows every row; null text hides them all.
            set { descrizfiltrocs = value; LAziendeCSView.Filter = LAziendeCSViewFiltroDescrizione; OnPropertyChanged("DescrizFiltroCS"); }
        }
        // Azienda Corrente - Dati Annuali

        public Model.Aziendedatiannuali AziendaCorrenteDA
        {
            get { return aziendadacorrente; }
            set { aziendadacorrente = value; OnPropertyChanged("AziendaCorrenteDA"); }
        }


        public ObservableCollection<Model.Aziendedatiannuali> LAziendeDA
        {
            get { return laziendeda; }
            set { laziendeda = value; OnPropertyChanged("LAziendeDA"); }
        }

        // Azienda Corrente - Conti Correnti

        public Model.Conticorrenti AziendaCorrenteCC
        {
            get { return aziendacccorrente; }
            set { aziendacccorrente = value; OnPropertyChanged("AziendaCorrenteCC"); }
        }


        public ObservableCollection<Model.Conticorrenti> LAziendeCC
        {
            get { return laziendecc; }
            set { laziendecc = value; OnPropertyChanged("LAziendeCC"); }
        }

        public Model.Aziendecantieri AziendaCantiereCorrente
        {
            get { return aziendacantierecorrente; }
            set { aziendacantierecorrente = value; OnPropertyChanged("AziendaCantiereCorrente"); }
        }


        public ObservableCollection<Model.Aziendecantieri> LAziendeCantieri
        {
            get { return laziendecantieri; }
            set { laziendecantieri = value; OnPropertyChanged("LAziendeCantieri"); }
        }

        // Azienda Corrente - Appalto

        public Model.Aziendeappalto AziendaCorrenteAppalto
        {
            get { return aziendaappaltocorrente; }
            set { aziendaappaltocorrente = value; OnPropertyChanged("AziendaCorrenteAppalto"); }
        }


        public ObservableCollection<Model.Aziendeappalto> LAziendeAppalti
        {
            get { return laziendeappalti; }
            set { laziendeappalti = value; OnPropertyChanged("LAziendeAppalti"); }
        }

        //Azienda - Comittente Espropriante

        public ObservableCollection<Tabelle> LAttivitaCE
        {
            get { return lattivitace; }
            set { lattivitace = value; OnPropertyChanged("LAttivitaCE"); }
        }

        public ObservableCollection<Tabelle> LTipoEnteCE
        {
            get { return ltipoentece; }
            set { ltipoentece = value; OnPropertyChanged("LTipoEnteCE"); }
        }

        // Azienda Corrente - Appalti Commesse

        public Model.Aziendeappaltocommessa AziendaAppaltoCommessaCorrente
        {
            get { return aziendaappaltocommessacorrente; }
            set { aziendaappaltocommessacorrente = value; OnPropertyChanged("AziendaAppaltoCommessaCorrente"); }
        }


        public ObservableCollection<Model.Aziendeappaltocommessa> LAziendeAppaltiCommesse
        {
            get { return laziendeappalticommesse; }
            set { laziendeappalticommesse = value; OnPropertyChanged("LAziendeAppaltiCommesse"); }
        }

        public ObservableCollection<Province> LProvince
        {
            get { return lprovince; }
            set { lprovince = value; OnPropertyChanged("LProvince"); }
        }

        // Azienda Corrente - Enti

        public ObservableCollection<Tabelle> LSituazione
        {
            get { return lsituazione; }
            set { lsituazione = value; OnPropertyChanged("LSituazione"); }
        }

        public ObservableCollection<Tabelle> LAttivitaFino2007
        {
            get { return lattivitafino2007; }
            set { lattivitafino2007 = value; OnPropertyChanged("LAttivitaFino2007"); }
        }

        public ObservableCollection<Tabelle> LAttivitaDa2007
        {
            get { return lattivitada2007; }
            set { lattivitada2007 = value; OnPropertyChanged("LAttivitaDa2007"); }
        }

        public Model.Aziendeenti AziendaEnteCorrente
        {
            get { return aziendaentecorrente; }
            set { aziendaentecorrente = value; OnPropertyChanged("AziendaEnteCorrente"); }
        }


        public ObservableCollection<Model.Aziendeenti> LAziendeEnti
        {
            get { return laziendeenti; }
            set { laziendeenti = value; OnPropertyChanged("LAziendeEnti"); }
        }

        public ObservableCollection<Tabelle> LTipiEnti
        {
            get { return ltipienti; }
            set { ltipienti = value; OnPropertyChanged("LTipiEnti"); }
        }

        // Azienda Corrente - Inail

        public ObservableCollection<Tabelle> LTipoPosizioni
        {
            get { return ltipoposizioni; }
            set { ltipoposizioni = value; OnPropertyChanged("LTipoPosizioni"); }
        }

        /// <summary>
        /// LCasseedili is loaded once by RichiamoEnti and holds Casseedili items. CasseEdili above
        /// holds Aziendeenti items and is reloaded by its loaders, so the two lists are not
        /// interchangeable.
        /// </summary>
        public ObservableCollection<Casseedili> LCasseedili
        {
            get { return lcasseedili; }
            set { lcasseedili = value; OnPropertyChanged("LCasseedili"); }
        }

        public Casseedili CassaEdileCorrente
        {
            get { return cassaedilecorrente; }
            set { cassaedilecorrente = value; OnPropertyChanged("CassaEdileCorrente"); }
        }

        public Aziendeinailposizioni AziendaInailPosizioniCorrente
        {
            get { return aziendainailposizionicorrente; }
            // The position, bridator years, craftsmen and contributions each have their own
            // current-item property. None of these setters clears or refreshes the dependent
            // lists.
            set { aziendainailposizionicorrente = value; OnPropertyChanged("AziendaInailPosizioniCorrente"); }
        }


        public ObservableCollection<Model.Aziendeinailposizioni> LAziendeInailPosizioni
        {
            get { return laziendeinailposizioni; }
            set { laziendeinailposizioni = value; OnPropertyChanged("LAziendeInailPosizioni"); }
        }

        public ObservableCollection<Tabelle> LTipoInailPosizioni
        {
            get { return ltipoinailposizioni; }
            set { ltipoinailposizioni = value; OnPropertyChanged("LTipoInailPosizioni"); }
        }


        public Aziendeinailposizionianno AziendaInailPosizioniAnniCorrente
        {
            get { return aziendainailposizioniannicorrente; }
            // This holds a single year row for the current position. Bridator list
            // LAziendeInailPosizioniAnni is assigned separately.
            set { aziendainailposizioniannicorrente = value; OnPropertyChanged("AziendaInailPosizioniAnniCorrente"); }
        }


        public ObservableCollection<Model.Aziendeinailposizionianno> LAziendeInailPosizioniAnni
        {
            get { return laziendeinailposizionianni; }
            set { laziendeinailposizionianni = value; OnPropertyChanged("LAziendeInailPosizioniAnni"); }
        }


        public Aziendeinailartigiani AziendaInailArtigianiCorrente
        {
            get { return aziendainailartigianicorrente; }
            set { aziendainailartigianicorrente = value; OnPropertyChanged("AziendaInailArtigianiCorrente"); }
        }


        public ObservableCollection<Model.Aziendeinailartigiani> LAziendeInailArtigiani
        {
            get { return laziendeinailartigiani; }
            set { laziendeinailartigiani = value; OnPropertyChanged("LAziendeInailArtigiani"); }
        }


        public Aziendeinailcontributi AziendaInailContributiCorrente
        {
            get { return aziendainailcontributicorrente; }
            set { aziendainailcontributicorrente = value; OnPropertyChanged("AziendaInailContributiCorrente"); }
        }


        public ObservableCollection<Model.Aziendeinailcontributi> LAziendeInailContributi
        {
            get { return laziendeinailcontributi; }
            set { laziendeinailcontributi = value; OnPropertyChanged("LAziendeInailContributi"); }
        }

        // Azienda Corrente - Sedi

        public Model.Aziendesedi AziendaSedeCorrente
        {
            get { return aziendasedecorrente; }
            set { aziendasedecorrente = value; OnPropertyChanged("AziendaSedeCorrente"); }
        }


        public ObservableCollection<Model.Aziendesedi> LAziendeSedi
        {
            get { return laziendesedi; }
            set { laziendesedi = value; OnPropertyChanged("LAziendeSedi"); }
        }

        public string FiltroSedi
        {
            get { return filtrosedi; }
            // Same pattern as DescrizFiltroCS: reassigning Filter refreshes LAziendeSediView, and
            // the predicate reads FiltroSedi again for every row. CaricaDatiAziendeSedi
            // re-attaches the filter after a reload whenever text is present.
            set { filtrosedi = value; LAziendeSediView.Filter = LAziendeSediViewFiltroDescrizione; OnPropertyChanged("FiltroSedi"); }
        }


        // Azienda Corrente - Attività

        public Aziendeattivita AziendaAttivitaCorrente
        {
            get { return aziendaattivitacorrente; }
            set { aziendaattivitacorrente = value; OnPropertyChanged("AziendaAttivitaCorrente"); }
        }


        /// <summary>
        /// RicercaAziende replaces this list with the activities of the chosen company, and uses
        /// the same list to choose the global current activity.
        /// </summary>
        public ObservableCollection<Aziendeattivita> LAziendeAttivita
        {
            get { return laziendeattivita; }
            set { laziendeattivita = value; OnPropertyChanged("LAziendeAttivita"); }
        }

        public ObservableCollection<TAppoggio> LAtecofin2004
        {
            get { return latecofin2004; }
            set { latecofin2004 = value; OnPropertyChanged("LAtecofin2004"); }
        }


        public ObservableCollection<TAppoggio> LAtecofin2007
        {
            get { return latecofin2007; }
            set { latecofin2007 = value; OnPropertyChanged("LAtecofin2007"); }
        }

        public ObservableCollection<TAppoggio> LAtecofin2025
        {
            get { return latecofin2025; }
            set { latecofin2025 = value; OnPropertyChanged("LAtecofin2025"); }
        }


        public ObservableCollection<Ufficifinanziari> LUfficiIva
        {
            get { return lufficiiva; }
            set { lufficiiva = value; OnPropertyChanged("LUfficiIva"); }
        }

        public ObservableCollection<Tabelle> LTipoPATUnilav
        {
            get { return ltipopatunilav; }
            set { ltipopatunilav = value; OnPropertyChanged("LTipoPATUnilav"); }
        }

        public ObservableCollection<Tabelle> LTipoAttivitaPaghe
        {
            get { return ltipoattivitapaghe; }
            set { ltipoattivitapaghe = value; OnPropertyChanged("LTipoAttivitaPaghe"); }
        }

        public ObservableCollection<Tabelle> LTipoStampaRatei
        {
            get { return ltipostamparatei; }
            set { ltipostamparatei = value; OnPropertyChanged("LTipoStampaRatei"); }
        }

        public ObservableCollection<TAppoggio> LEntibilaterali
        {
            get { return lentibilaterali; }
            set { lentibilaterali = value; OnPropertyChanged("LEntibilaterali"); }
        }

        public ObservableCollection<TAppoggio> LRitenuteenti
        {
            get { return lritenuteenti; }
            set { lritenuteenti = value; OnPropertyChanged("LRitenuteenti"); }
        }

        public String FiltroAttivita
        {
            get { return filtroattivita; }
            // Reassigning Filter refreshes LAziendeAttivitaView against the new text on every
            // change.
            set { filtroattivita = value; LAziendeAttivitaView.Filter = LAziendeAttivitaViewFiltroDescrizione; OnPropertyChanged("FiltroAttivita"); }
        }

        // Azienda Corrente - Attività - Dati Annuali

        public ObservableCollection<Tabelle> LTipoPlafond
        {
            get { return ltipoplafond; }
            set { ltipoplafond = value; OnPropertyChanged("LTipoPlafond"); }
        }

        public Aziendeattivitadatiannuali AziendaAACorrente
        {
            get { return aziendaaacorrente; }
            set { aziendaaacorrente = value; OnPropertyChanged("AziendaAACorrente"); }
        }


        public ObservableCollection<Aziendeattivitadatiannuali> LAziendeAA
        {
            get { return laziendeaa; }
            set { laziendeaa = value; OnPropertyChanged("LAziendeAA"); }
        }

        public ObservableCollection<Tabelle> LRegimeContabile
        {
            get { return lregimecontabile; }
            set { lregimecontabile = value; OnPropertyChanged("LRegimeContabile"); }
        }

        public ObservableCollection<Tabelle> LPeriodicitaIva
        {
            get { return lperiodicitaiva; }
            set { lperiodicitaiva = value; OnPropertyChanged("LPeriodicitaIva"); }
        }

        public ObservableCollection<Tabelle> LRegimeIva
        {
            get { return lregimeiva; }
            set { lregimeiva = value; OnPropertyChanged("LRegimeIva"); }
        }

        public ObservableCollection<Tabelle> LRegimeAgrario
        {
            get { return lregimeagrario; }
            set { lregimeagrario = value; OnPropertyChanged("LRegimeAgrario"); }
        }

        public ObservableCollection<Tabelle> LTipoInvioTelematico
        {
            get { return ltipoinviotelematico; }
            set { ltipoinviotelematico = value; OnPropertyChanged("LTipoInvioTelematico"); }
        }

        public ObservableCollection<Tabelle> LModelloIvaAnnuale
        {
            get { return lmodelloivaannuale; }
            set { lmodelloivaannuale = value; OnPropertyChanged("LModelloIvaAnnuale"); }
        }

        public ObservableCollection<Tabelle> LModelloRedditi
        {
            get { return lmodelloredditi; }
            set { lmodelloredditi = value; OnPropertyChanged("LModelloRedditi"); }
        }

        public ObservableCollection<Tabelle> LIntraPeriodiAcquisti
        {
            get { return lintraperiodoacquisti; }
            set { lintraperiodoacquisti = value; OnPropertyChanged("LIntraPeriodiAcquisti"); }
        }

        public ObservableCollection<Tabelle> LIntraPeriodiVendite
        {
            get { return lintraperiodovendite; }
            set { lintraperiodovendite = value; OnPropertyChanged("LIntraPeriodiVendite"); }
        }

        // Azienda Corrente - Attività - Contratti

        public Aziendeattivitacontratti AziendaACCorrente
        {
            get { return aziendaaccorrente; }
            set { aziendaaccorrente = value; OnPropertyChanged("AziendaACCorrente"); }
        }


        public ObservableCollection<Aziendeattivitacontratti> LAziendeAC
        {
            get { return laziendeac; }
            set { laziendeac = value; OnPropertyChanged("LAziendeAC"); }
        }

        public ObservableCollection<TAppoggio> LContratti
        {
            get { return lcontratti; }
            set { lcontratti = value; OnPropertyChanged("LContratti"); }
        }

        // Azienda Corrente - Attività - Enti 

        public Aziendeattivitaenti AziendaAECorrente
        {
            get { return aziendaaecorrente; }
            set { aziendaaecorrente = value; OnPropertyChanged("AziendaAECorrente"); }
        }

        public ObservableCollection<Aziendeattivitaenti> LAziendeAE
        {
            get { return laziendeae; }
            set { laziendeae = value; OnPropertyChanged("LAziendeAE"); }
        }

        // Parcellazione
        public Aziendeparcellazione DatiParcellazione
        {
            get { return datiparcellazione; }
            set { datiparcellazione = value; OnPropertyChanged("DatiParcellazione"); }
        }

        /// <summary>
        /// Always enabled. AggiornaParcellazione saves DatiParcellazione and stays on the page,
        /// unlike most other save commands, which call Esci.
        /// </summary>
        public DelegateCommand AggiornaParcellazioneCommand { get; private set; }

        /// <summary>
        /// Enabled only once DatiParcellazione has a non-zero Id, as CanCancellaParcellazione
        /// checks.
        /// </summary>
        public DelegateCommand CancellaParcellazioneCommand { get; private set; }

        // Anagrafica 770
        public DelegateCommand Aggiorna770Command { get; private set; }

        /// <summary>
        /// Both 770 commands are always enabled, whatever Dati770 holds at the time.
        /// </summary>
        public DelegateCommand Cancella770Command { get; private set; }

        public Aziende.Model.Anagraficadati770 Dati770
        {
            get { return dati770; }
            // Replacing this object notifies the screen once. Changes to bridator own fields are
            // notified only if that type raises them itself.
            set { dati770 = value; OnPropertyChanged("Dati770"); }
        }


        /// <summary>
        /// Two fixed choices built by the constructor. The first has a null Codice, so choosing
        /// "Non gestito" stores null in the bound field rather than an empty string.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTributi { get; set; }

        /// <summary>
        /// Loaded once by the constructor through the provider.
        /// </summary>
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }

        public ObservableCollection<Tabelle> ListaCausali770 { get; set; }

        public ObservableCollection<Tabelle> ListaTipoCassa770 { get; set; }


        public RiduzioneEdili RiduzioneEdileCorrente
        {
            get { return riduzioneedilecorrente; }
            set { riduzioneedilecorrente = value; OnPropertyChanged("RiduzioneEdileCorrente"); }
        }
        #endregion


        #region Eventi

        /// <summary>
        /// Raised by CambiaAnagraficaAzienda, which RicercaAziende calls after loading a different
        /// company and which CambiaAnagraficaAziendaCommand also runs. Handlers receive this view
        /// model as sender and EventArgs.Empty.
        /// </summary>
        public event EventHandler CambiaAnagraficaAziendaEvent;

        #endregion

        #region Variabili di verifica Stampe

        /// <summary>
        /// Filled by ElencoAziende from the provider and possibly re-sorted before the report is
        /// shown.
        /// </summary>
        public ObservableCollection<AziendeStampa> ListaAziendeStampa
        {
            get { return listaaziendestampa; }
            set { listaaziendestampa = value; OnPropertyChanged("ListaAziendeStampa"); }
        }


        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }
        #endregion

        #region Liste

        /// <summary>
        /// A plain List rather than an ObservableCollection. Its four entries are set by the
        /// constructor, and adding or removing items later would raise no collection events.
        /// </summary>
        public List<Tabelle> TipiServiziOnline { get; set; }

        public ObservableCollection<Tabelle> TipiStagionali
        {
            get { return tipistagionali; }
            set { tipistagionali = value; OnPropertyChanged("TipiStagionali"); }
        }


        public ObservableCollection<Tabelle> TipiMaturazioneFerie
        {
            get { return tipimaturazioneferie; }
            set { tipimaturazioneferie = value; OnPropertyChanged("TipiMaturazioneFerie"); }
        }

        public ObservableCollection<Tabelle> TipiMaturazionePermessi
        {
            get { return tipimaturazionepermessi; }
            set { tipimaturazionepermessi = value; OnPropertyChanged("TipiMaturazionePermessi"); }
        }

        public ObservableCollection<Tabelle> TipiSceltaTFR
        {
            get { return tipisceltatfr; }
            set { tipisceltatfr = value; OnPropertyChanged("TipiSceltaTFR"); }
        }

        public ObservableCollection<Tabelle> TipiRetribuzione
        {
            get { return tipiretribuzione; }
            set { tipiretribuzione = value; OnPropertyChanged("TipiRetribuzione"); }
        }

        public ObservableCollection<Tabelle> TipiOrariSettimanali
        {
            get { return tipiorarisettimanali; }
            set { tipiorarisettimanali = value; OnPropertyChanged("TipiOrariSettimanali"); }
        }

        public ObservableCollection<VociPagaSelezioni> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value; OnPropertyChanged("ListaStrutture"); }
        }

        public ObservableCollection<Tabelle> ListaCentriCosto
        {
            get { return listacentricosto; }
            set { listacentricosto = value; OnPropertyChanged("ListaCentriCosto"); }
        }

        public ObservableCollection<Tabelle> TipiIntegrazioni
        {
            get { return tipiintegrazioni; }
            // This setter does not notify. RichiamoAttivitaRappLav assigns it before pushing
            // UCAziendeAttivitaRappLav, so the new page binds to the fresh list; a page already on
            // screen would keep the old one.
            set { tipiintegrazioni = value; }
        }

        public ObservableCollection<Tabelle> TipologieContrattuali
        {
            get { return tipologiecontrattuali; }
            set { tipologiecontrattuali = value; OnPropertyChanged("TipologieContrattuali"); }
        }


        #endregion

        #region Proprietà Aziende Inail Artigiani Anno
        public Aziendeinailartigianianno AziendaInailArtigianiAnnoCorrente
        {
            get { return aziendainailartigianiannocorrente; }
            set { aziendainailartigianiannocorrente = value; OnPropertyChanged("AziendaInailArtigianiAnnoCorrente"); }
        }

        public bool swModificaAziendaInailArtigianiAnno
        {
            get { return swmodificaaziendainailartigianianno; }
            set { swmodificaaziendainailartigianianno = value; OnPropertyChanged("swModificaAziendaInailArtigianiAnno"); }
        }

        #endregion

        #region Proprietà Aziende Studio
        public ObservableCollection<Aziendestudio> LAziendeRuoliStudio
        {
            get { return lazienderuolistudio; }
            set { lazienderuolistudio = value; OnPropertyChanged("LAziendeRuoliStudio"); }
        }


        public Aziendestudio AziendaStudioCorrente
        {
            get { return aziendastudiocorrente; }
            set { aziendastudiocorrente = value; OnPropertyChanged("AziendaStudioCorrente"); }
        }


        public ObservableCollection<Tabelle> ListaRuoliStudio
        {
            get { return listaruolistudio; }
            set { listaruolistudio = value; OnPropertyChanged("ListaRuoliStudio"); }
        }

        public bool swAbilitaRuolo
        {
            get { return swabilitaruolo; }
            // Reset to false by AggiornaRuoloStudio and CancellaRuoloStudio after each change,
            // together with a fresh empty AziendaStudioCorrente.
            set { swabilitaruolo = value; OnPropertyChanged("swAbilitaRuolo"); }
        }
        #endregion

        #region Proprietà Aziende Inail Posizioni Accorpabili

        public ObservableCollection<Aziendeinailposizioni> ListaPosizioniAccorpabili
        {
            get { return listaposizioniaccorpabili; }
            // Built by AccorpaPosizione from the company's positions, excluding the current one.
            // WPFAccorpaPosizioni marks rows through Selezionato, and only the marked rows are
            // passed to the provider.
            set { listaposizioniaccorpabili = value; OnPropertyChanged("ListaPosizioniAccorpabili"); }
        }

        #endregion

        #region Proprietà FE
        public ObservableCollection<LibreriaWS.WSAttivazioni.FE> ListaFE
        {
            get { return listafe; }
            set { listafe = value; OnPropertyChanged("ListaFE"); }
        }

        public ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> ListaFEAnno
        {
            get { return listafeanno; }
            set { listafeanno = value; OnPropertyChanged("ListaFEAnno"); }
        }


        public LibreriaWS.WSAttivazioni.FE FE
        {
            get { return fe; }
            // Selected entry of ListaFE. SelezioneUtenteFE sets it from AziendaCorrente.FEIdFE and
            // then chooses the matching FEAnno.
            set { fe = value; OnPropertyChanged("FE"); }
        }

        public LibreriaWS.WSAttivazioni.FEAnno FEAnno
        {
            get { return feanno; }
            set { feanno = value; OnPropertyChanged("FEAnno"); }
        }

        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }
        #endregion

        #region PannelloBottoni

        /// <summary>
        /// Maps a panel name, taken from PannelloAttivo, to whether a save keeps the edit page open
        /// (true) or calls Esci (false). Entries are added only when the name is missing and are
        /// never changed, so the first registration wins. For example, if VediPageAziendeDA
        /// registers "Aziende" as false before NuovaAziende runs, later company saves under that
        /// panel still leave the page.
        /// </summary>
        private Dictionary<string, bool> dctUCPannello = new Dictionary<string, bool>();

        #endregion

        #region costruttore
        /// <summary>
        /// Builds the lookups the company pages use and wires every command. The provider is stored
        /// first because many of the following lines read through this.provider. The CanExecute
        /// lambdas are evaluated later by WPF, so they test whatever state is current at that
        /// moment, not the state at construction.
        /// </summary>
        public AziendeVVM(AziendeProvider provider)
        {
            this.provider = provider;
            LSesso = this.provider.GetSesso();
            LTipoSoggetto = this.provider.GetTipoSoggetto();
            LTipiIndirizzi = this.provider.GetTipiIndirizzi();

            // Close and exit are always enabled. ChiudiPage closes the whole "Aziende" tab, while
            // Esci only leaves the current page.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            // New and search use CanCancellaAziende as their enabled test. Both need a loaded
            // company with a non-zero Id, so they stay disabled while an unsaved company is being
            // entered.
            NuovaAziendeCommand = new DelegateCommand(o => NuovaAziende(), o => CanCancellaAziende());
            RicercaAziendeCommand = new DelegateCommand(o => RicercaAziende(), o => CanCancellaAziende());
            // Saving the company follows CanAggiornaAziende, which needs the name field that
            // matches the subject type.
            AggiornaAziendeCommand = new DelegateCommand(o => AggiornaAziende(), o => CanAggiornaAziende());
            CancellaAziendeCommand = new DelegateCommand(o => CancellaAziende(), o => CanCancellaAziende());
            DomiciliazioneAttiAziendeCommand = new DelegateCommand(o => DomicAttiAziende(), o => true);
            // Removing the service address is enabled only when one is linked and its Id is not 0.
            CancDomiciliazioneAttiAziendeCommand = new DelegateCommand(o => CancDomicAttiAziende(), o => CanCancDomicAttiAziende());

            CambiaAnagraficaAziendaCommand = new DelegateCommand(o => CambiaAnagraficaAzienda(), o => true);

            // ListaComuni is taken from RicercaComuneProvider.ListaComuni; StampaINL26 later
            // searches it by CodiceCatastale.
            ListaComuni = RicercaComuneProvider.ListaComuni;
            ListaNazioni = RicercaComuneProvider.GetNazioni();

            NuovoAziendeCSCommand = new DelegateCommand(o => NuovoAziendeCS(), o => true);
            // As in most sections, the new command is always enabled, the save command needs the
            // section's required field, and the delete command needs a record with a non-zero Id.
            AggiornaAziendeCSCommand = new DelegateCommand(o => AggiornaAziendeCS(), o => CanAggiornaAziendeCS());
            CancellaAziendeCSCommand = new DelegateCommand(o => CancellaAziendeCS(), o => CanCancellaAziendeCS());
            // The attachments command reuses the office delete test, so documents can be managed
            // only for an office already saved.
            AllegatiCSCommand = new DelegateCommand(o => GestioneAllegati(), o => CanCancellaAziendeCS());

            NuovoAziendeDACommand = new DelegateCommand(o => NuovoAziendeDA(), o => true);
            AggiornaAziendeDACommand = new DelegateCommand(o => AggiornaAziendeDA(), o => CanAggiornaAziendeDA());
            CancellaAziendeDACommand = new DelegateCommand(o => CancellaAziendeDA(), o => CanCancellaAziendeDA());

            NuovoAziendeCCCommand = new DelegateCommand(o => NuovoAziendeCC(), o => true);
            AggiornaAziendeCCCommand = new DelegateCommand(o => AggiornaAziendeCC(), o => CanAggiornaAziendeCC());
            CancellaAziendeCCCommand = new DelegateCommand(o => CancellaAziendeCC(), o => CanCancellaAziendeCC());

            NuovoAziendeCantieriCommand = new DelegateCommand(o => NuovoAziendeCantieri(), o => true);
            AggiornaAziendeCantieriCommand = new DelegateCommand(o => AggiornaAziendeCantieri(), o => CanAggiornaAziendeCantieri());
            CancellaAziendeCantieriCommand = new DelegateCommand(o => CancellaAziendeCantieri(), o => CanCancellaAziendeCantieri());

            NuovoAziendeAppaltiCommand = new DelegateCommand(o => NuovoAziendeAppalti(), o => true);
            AggiornaAziendeAppaltiCommand = new DelegateCommand(o => AggiornaAziendeAppalti(), o => CanAggiornaAziendeAppalti());
            CancellaAziendeAppaltiCommand = new DelegateCommand(o => CancellaAziendeAppalti(), o => CanCancellaAziendeAppalti());

            NuovoAziendeAppaltiCommesseCommand = new DelegateCommand(o => NuovoAziendeAppaltiCommesse(), o => true);
            AggiornaAziendeAppaltiCommesseCommand = new DelegateCommand(o => AggiornaAziendeAppaltiCommesse(), o => CanAggiornaAziendeAppaltiCommesse());
            CancellaAziendeAppaltiCommesseCommand = new DelegateCommand(o => CancellaAziendeAppaltiCommesse(), o => CanCancellaAziendeAppaltiCommesse());

            NuovoAziendeEntiCommand = new DelegateCommand(o => NuovoAziendeEnti(), o => true);
            AggiornaAziendeEntiCommand = new DelegateCommand(o => AggiornaAziendeEnti(), o => CanAggiornaAziendeEnti());
            CancellaAziendeEntiCommand = new DelegateCommand(o => CancellaAziendeEnti(), o => CanCancellaAziendeEnti());
            ComuneDAAziendeEntiCommand = new DelegateCommand(o => ComuneDAAziendeEnti(), o => true);

            // Integrations, like the delete command beside them, need an entity already saved,
            // because they are loaded and stored against AziendaEnteCorrente.Id.
            IntegrazioneEntiCommand = new DelegateCommand(o => AziendaEntintegrazioni(), o => CanEntiIntegrazioni());
            CancellaEnteIntegrazioneCommand = new DelegateCommand(o => CancellaEnteIntegrazione(), o => CanCancellaEnteIntegrazione());
            AggiornaEnteIntegrazioneCommand = new DelegateCommand(o => AggiornaEnteIntegrazione(), o => CanAggiornaEnteIntegrazione());
            EsciIntegrazioneCommand = new DelegateCommand(o => EsciIntegrazione(), o => true);
            NuovoEnteIntegrazioneCommand = new DelegateCommand(o => NuovoEnteIntegrazione(), o => true);

            // The single-referent page opens only for an entity whose DACida is set and not zero,
            // as CanAziendeEntiReferente checks.
            AziendeEntiReferenteCommand = new DelegateCommand(o => AziendeEntiReferente(), o => CanAziendeEntiReferente());
            NuovoEntiReferenteCommand = new DelegateCommand(o => NuovoEntiReferente(), o => true);
            AggiornaEntiReferenteCommand = new DelegateCommand(o => AggiornaEntiReferente(), o => CanAggiornaEntiReferente());
            CancellaEntiReferenteCommand = new DelegateCommand(o => CancellaEntiReferente(), o => CanCancellaEntiReferente());

            // Always enabled. RecuperoCaratteristiche asks for its scope first and does nothing if
            // the question is cancelled.
            AziendeEntiRecCarattCommand = new DelegateCommand(o => RecuperoCaratteristiche(), o => true);

            NuovoAziendeInailPosizioniCommand = new DelegateCommand(o => NuovoAziendeInailPosizioni(), o => true);
            AggiornaAziendeInailPosizioniCommand = new DelegateCommand(o => AggiornaAziendeInailPosizioni(), o => CanAggiornaAziendeInailPosizioni());
            CancellaAziendeInailPosizioniCommand = new DelegateCommand(o => CancellaAziendeInailPosizioni(), o => CanCancellaAziendeInailPosizioni());

            NuovoAziendeInailPosizioniAnniCommand = new DelegateCommand(o => NuovoAziendeInailPosizioniAnni(), o => true);
            AggiornaAziendeInailPosizioniAnniCommand = new DelegateCommand(o => AggiornaAziendeInailPosizioniAnni(), o => CanAggiornaAziendeInailPosizioniAnni());
            CancellaAziendeInailPosizioniAnniCommand = new DelegateCommand(o => CancellaAziendeInailPosizioniAnni(), o => CanCancellaAziendeInailPosizioniAnni());

            NuovoAziendeInailArtigianiCommand = new DelegateCommand(o => NuovoAziendeInailArtigiani(), o => true);
            AggiornaAziendeInailArtigianiCommand = new DelegateCommand(o => AggiornaAziendeInailArtigiani(), o => CanAggiornaAziendeInailArtigiani());
            CancellaAziendeInailArtigianiCommand = new DelegateCommand(o => CancellaAziendeInailArtigiani(), o => CanCancellaAziendeInailArtigiani());

            NuovoAziendeInailContributiCommand = new DelegateCommand(o => NuovoAziendeInailContributi(), o => true);
            AggiornaAziendeInailContributiCommand = new DelegateCommand(o => AggiornaAziendeInailContributi(), o => CanAggiornaAziendeInailContributi());
            CancellaAziendeInailContributiCommand = new DelegateCommand(o => CancellaAziendeInailContributi(), o => CanCancellaAziendeInailContributi());

            NuovoAziendeSediCommand = new DelegateCommand(o => NuovoAziendeSedi(), o => true);
            AggiornaAziendeSediCommand = new DelegateCommand(o => AggiornaAziendeSedi(), o => CanAggiornaAziendeSedi());
            CancellaAziendeSediCommand = new DelegateCommand(o => CancellaAziendeSedi(), o => CanCancellaAziendeSedi());

            NuovoAziendeAttivitaCommand = new DelegateCommand(o => NuovoAziendeAttivita(), o => true);
            AggiornaAziendeAttivitaCommand = new DelegateCommand(o => AggiornaAziendeAttivita(), o => CanAggiornaAziendeAttivita());
            CancellaAziendeAttivitaCommand = new DelegateCommand(o => CancellaAziendeAttivita(), o => CanCancellaAziendeAttivita());
            RUAziendeAttivitaCommand = new DelegateCommand(o => RUAziendeAttivita(), o => true);
            ComuneDAAziendeAttivitaCommand = new DelegateCommand(o => ComuneDAAziendeAttivita(), o => true);

            NuovoAziendeAACommand = new DelegateCommand(o => NuovoAziendeAA(), o => true);
            AggiornaAziendeAACommand = new DelegateCommand(o => AggiornaAziendeAA(), o => CanAggiornaAziendeAA());
            CancellaAziendeAACommand = new DelegateCommand(o => CancellaAziendeAA(), o => CanCancellaAziendeAA());
            // Duplicating annual activity data reuses the delete test, so only a saved record can
            // be duplicated.
            DuplicaAziendeAACommand = new DelegateCommand(o => DuplicaAziendaAA(), o => CanCancellaAziendeAA());
            ObbligatoAziendeAACommand = new DelegateCommand(o => ObbligatoAziendeAA(), o => true);
            CancObbligatoAziendeAACommand = new DelegateCommand(o => CancObbligatoAziendeAA(), o => CanCancObbligatoAziendeAA());
            DelegatoAziendeAACommand = new DelegateCommand(o => DelegatoAziendeAA(), o => true);
            CancDelegatoAziendeAACommand = new DelegateCommand(o => CancDelegatoAziendeAA(), o => CanCancDelegatoAziendeAA());

            // Lookups read by table type from GestoreTabelle. The lists tied to particular pages
            // are loaded later by the Richiamo methods, the first time each page opens.
            ListaRegimiFiscaliFE = GetTabelle(Tabelle.TipoTab.RegimeFiscalePerFE, OrdineTabelle.Descrizione, ValoreNullo.No);
            ListaFondiSolidarieta = CaricaDatiFiles<Tabelle, fondisolidarietainps>();

            NuovoAziendeACCommand = new DelegateCommand(o => NuovoAziendeAC(), o => true);
            AggiornaAziendeACCommand = new DelegateCommand(o => AggiornaAziendeAC(), o => CanAggiornaAziendeAC());
            CancellaAziendeACCommand = new DelegateCommand(o => CancellaAziendeAC(), o => CanCancellaAziendeAC());

            NuovoAziendeAECommand = new DelegateCommand(o => NuovoAziendeAE(), o => true);
            AggiornaAziendeAECommand = new DelegateCommand(o => AggiornaAziendeAE(), o => CanAggiornaAziendeAE());
            CancellaAziendeAECommand = new DelegateCommand(o => CancellaAziendeAE(), o => CanCancellaAziendeAE());

            Aggiorna770Command = new DelegateCommand(o => Aggiorna770(), o => true);
            Cancella770Command = new DelegateCommand(o => Cancella770(), o => true);

            AggiornaParcellazioneCommand = new DelegateCommand(o => AggiornaParcellazione(), o => true);
            CancellaParcellazioneCommand = new DelegateCommand(o => CancellaParcellazione(), o => CanCancellaParcellazione());

            ListaTributi = new ObservableCollection<Tabelle>();
            ListaTributi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTributi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1040", Descrizione = "1040" });

            ListaCodiciIva = provider.LeggiCodiciIva();
            ListaCausali770 = GetTabelle(Tabelle.TipoTab.Causali770, OrdineTabelle.Codice);
            ListaTipoCassa770 = GetTabelle(Tabelle.TipoTab.TipoCassa770, OrdineTabelle.Codice);
            ListaUfficioDogane = GetTabelle(Tabelle.TipoTab.UfficioDogane, OrdineTabelle.Codice, ValoreNullo.No);

            LTipiPresenze = new ObservableCollection<TipiPresenze>();
            LTipiPresenze.Add(new TipiPresenze { Id = 0, Descrizione = "Normale" });
            LTipiPresenze.Add(new TipiPresenze { Id = 1, Descrizione = "Senza quadratura" });
            LTipiPresenze.Add(new TipiPresenze { Id = 2, Descrizione = "Da ore ord. libere" });

            // Unlike the lists that follow, this one has no blank first entry, so a seasonal type
            // cannot be cleared back to empty from the combo.
            TipiStagionali = new ObservableCollection<Tabelle>();
            TipiStagionali.Add(new Tabelle { Codice = "T", Descrizione = "Stagionale assunto per attività di cui al D.P.R. n. 1525/1963" });
            TipiStagionali.Add(new Tabelle { Codice = "G", Descrizione = "Stagionale assunto dal 01.01.2013 al 31.12.2015, per attività definite da avvisi comuni e da CCNNLL stipulati entro il 31.12.2011" });
            TipiStagionali.Add(new Tabelle { Codice = "S", Descrizione = "Stagionale (restanti tipologie)" });
            TipiStagionali.Add(new Tabelle { Codice = "X", Descrizione = "Lavoratori Extra" });

            TipiMaturazioneFerie = new ObservableCollection<Tabelle>();
            // The blank entry with an empty Codice lets the user clear the choice, storing an
            // empty string rather than null. TipiMaturazionePermessi, TipiRetribuzione and
            // TipiOrariSettimanali below start the same way.
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazioneFerie.Add(new Tabelle { Codice = "N", Descrizione = "Non Maturati" });

            TipiMaturazionePermessi = new ObservableCollection<Tabelle>();
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazionePermessi.Add(new Tabelle { Codice = "N", Descrizione = "Non Maturati" });

            // TipiSceltaTFR is the one list in this group read from a table rather than built
            // here.
            TipiSceltaTFR = GetTabelle(Tabelle.TipoTab.SceltaTFR, ValoreNullo.No);

            TipiRetribuzione = new ObservableCollection<Tabelle>();
            TipiRetribuzione.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiRetribuzione.Add(new Tabelle { Codice = "O", Descrizione = "Oraria" });
            TipiRetribuzione.Add(new Tabelle { Codice = "G", Descrizione = "Giornaliera" });
            TipiRetribuzione.Add(new Tabelle { Codice = "M", Descrizione = "Mensile" });

            TipiOrariSettimanali = new ObservableCollection<Tabelle>();
            TipiOrariSettimanali.Add(new Tabelle { Codice = "", Descrizione = "" });
            TipiOrariSettimanali.Add(new Tabelle { Codice = "5", Descrizione = "5 giorni LUN/VEN" });
            TipiOrariSettimanali.Add(new Tabelle { Codice = "6", Descrizione = "6 giorni" });
            TipiOrariSettimanali.Add(new Tabelle { Codice = "A", Descrizione = "Altro" });

            TipiServiziOnline = new List<Tabelle>()
            {
                new Libreria.GestioneTabelle.Tabelle{ Codice = "", Descrizione = "" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "C", Descrizione = "Completo" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "D", Descrizione = "Invio Documenti" },
                new Libreria.GestioneTabelle.Tabelle{ Codice = "P", Descrizione = "Gestione Presenze" }
            };

            ListaTipoInvio = new ObservableCollection<Tabelle>();
            // A null Codice stands for "Tutti", so a filter bound to this list receives null when
            // neither "A" nor "V" is chosen.
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Acquisti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Vendite" });

            TipologieContrattuali = GetTabelle(Tabelle.TipoTab.TipoContratto);
            ListaCentriCosto = provider.GetCentriCosto();

            ListiniCedolini = provider.GetListiniCedolini();
            ListaDocumentiEC = GetTabelle(Tabelle.TipoTab.DocumentiC);
            ListaTipiDocumento = GetTabelle(Tabelle.TipoTab.TipiDocumento);
            Questure = GetTabelle(Tabelle.TipoTab.Questura);
            ListaMotiviPermessoEC = GetTabelle(Tabelle.TipoTab.MotiviPermessoSoggiorno);
            ListaTipoBilancio = provider.GetTassonomie();

            // LStudio is loaded here because NuovaAziende takes its first entry as the default
            // studio and AggiornaRuoloStudio looks studios up in it by Id.
            if (LStudio == null)
                LStudio = provider.GetStudio();

        }
        #endregion

        #region Azienda

        /// <summary>
        /// Before the "Aziende" tab closes, a company that was never saved hands its proposed code
        /// to the provider check.
        /// </summary>
        public void ChiudiPage()
        {
            ControlloUltimoNumero(AziendaCorrente);
            InfoGlobali.ChiudiPagina("Aziende");
        }

        public void Esci()
        {
            // After InfoPage.EsciPage, the page left on top of ListaUC decides which button panel
            // is rebuilt. For example, if UCAziendeContiCorrentiVisualizza is on top, the main
            // company panel is rebuilt.
            InfoPage.EsciPage(ListaUC);

            // Peek needs at least one page left; on an empty stack it throws
            // InvalidOperationException. The tests below are separate ifs without else, and a page
            // type that none of them lists leaves the panel as it was.
            UserControl u = ListaUC.Peek();
            if (u is UCAziendeDatiGenerali)
                CreaPannelloAziende(TipoPannello.DatiGenerali);

            if (u is UCAziende)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeAppalti)
                CreaPannelloAziende(TipoPannello.Appalti);

            if (u is UCAziendeInailPosizioni)
                CreaPannelloAziende(TipoPannello.Inail);

            if (u is UCAziendeAttivita)
                CreaPannelloAziende(TipoPannello.Attivita);

            if (u is UCAziendeDatiAnnualiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeContiCorrentiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeCantieriVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeEntiVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeSediVisualizza)
                CreaPannelloAziende(TipoPannello.Aziende);

            if (u is UCAziendeDati770)
                CreaPannelloAziende(TipoPannello.Aziende);
        }

        public void CaricaDatiAzienda(Int16 idAzienda)
        {
            // StackPanelBoolProperty is set true once a stored company is loaded, marking its
            // button panel as usable.
            AziendaCorrente = provider.GetAziende(idAzienda);
            StackPanelBoolProperty = true;
        }

        public void NuovaAziende()
        {
            // This must run before the next line replaces AziendaCorrente. Otherwise an unsaved
            // company that was started and abandoned would lose bridator reserved code without the
            // provider ever checking it.
            ControlloUltimoNumero(AziendaCorrente);
            // The previous company is replaced by a fresh record with a blank Anagrafica. Nothing
            // reaches the provider until AggiornaAziende runs.
            AziendaCorrente = new Aziende.Model.Aziende();
            // The proposed code comes from the provider. AggiornaAziende refuses it later if
            // another company already uses it.
            AziendaCorrente.Codice = provider.GetLastCodice();
            AziendaCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            // New companies start with this subject type code. Every other anagraphic field keeps
            // bridator default value.
            AziendaCorrente.Anagrafica.TipoSoggetto = "05";
            AziendaCorrente.CapitalprineVaneVersato = false;
            AziendaCorrente.IrregolaritaContributiva = false;
            // The fiscal year defaults to the current calendar year of the machine clock at the
            // moment the form is opened.
            AziendaCorrente.EsercizioCorrente = System.DateTime.Now.Year;

            if (ListaUC.Count() != 0)
                InfoPage.CambiaPage<UCAziende>(ListaUC, this);

            // A new company has no stored Id, so the panel is marked on "Anagrafica" and disabled.
            // AggiornaAziende enables it again after the first save.
            PannelloAttivo = "Aziende";
            Pannello.BottoneAttivo = "Anagrafica";
            StackPanelBoolProperty = false;
            Pannello.IsEnabled = false;

            // Registers "Aziende" as a panel that stays open after saving, so AggiornaAziende
            // keeps the user on the page once the new company is stored, unless the name was
            // already registered with another value.
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, true);

            // The first studio in LStudio becomes the default. With an empty list FirstOrDefault
            // returns null, and no studio is set.
            if (LStudio != null)
                AziendaCorrente.Studio = LStudio.FirstOrDefault();
        }

        /// <summary>
        /// Runs only for a company that has never been saved (Id is 0). It hands the code it was
        /// given, which NuovaAziende takes from GetLastCodice, back to the provider for bridator
        /// last-number check. A null company or one already stored is ignored.
        /// </summary>
        internal void ControlloUltimoNumero(Aziende.Model.Aziende azienda)
        {
            if (azienda != null && azienda.Id == 0)
                provider.ControlloUltimoNumero(azienda.Codice);
        }

        #endregion


        public void RicercaAziende()
        {
            // Changing company is refused while a tab named "Primanota" is open; the current
            // company and all globals stay untouched.
            if (Main.MainWindow.RicercaTabItem("Primanota"))
            {
                MessageBox.Show("Chiudere prima la Prima nota", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The company shown before the search is kept so that, after the switch, its proposed
            // code can still go through ControlloUltimoNumero.
            var azcorr = AziendaCorrente;

            var wricAziende = new WPFRicercaAzienda();
            var result = wricAziende.ShowDialog();
            // A cancelled dialog returns null and leaves every global and the current company as
            // they were.
            if (result == null)
                return;

            // The chosen company becomes the global current company before anything else loads,
            // because the reload test below compares AziendaCorrente with
            // InfoGlobali.IdAziendaCorrente.
            InfoGlobali.IdAziendaCorrente = (short)result.Id;
            InfoGlobali.AziendaCorrente = result.RagionprineVane;
            var cambioazAzienda = new CambioAziendaProvider();
            LAziendeAttivita = provider.GetAziendeAttivita(result.Id);
            // Keeps the global activity if it belongs to the new company, and otherwise takes the
            // activity with the lowest Codice. For example, with activities Codice 1 (Id 41) and
            // Codice 3 (Id 40) and a global Id of 99, the global becomes 41. A company with no
            // activities leaves the previous global activity in place.
            if (LAziendeAttivita.Count != 0)
            {
                if (InfoGlobali.IdAttivitaCorrente == null
                    || LAziendeAttivita.FirstOrDefault(x => x.Id == InfoGlobali.IdAttivitaCorrente) == null)
                    InfoGlobali.IdAttivitaCorrente = LAziendeAttivita.OrderBy(o => o.Codice).First().Id;
            }
            cambioazAzienda.AggiornaUtenti();
            // The company is reloaded and CambiaAnagraficaAziendaEvent raised only when the chosen
            // Id differs from the one on screen. Choosing the same company again therefore keeps
            // any unsaved edits in AziendaCorrente.
            if (AziendaCorrente == null || InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente!.Value != AziendaCorrente.Id)
            {
                // IdAziendaCorrente was set from the dialog result above, so Value is present
                // here.
                CaricaDatiAzienda(InfoGlobali.IdAziendaCorrente!.Value);
                CambiaAnagraficaAzienda();
            }
            ControlloUltimoNumero(azcorr);
            if (ListaUC.Count() != 0)
                InfoPage.CambiaPage<UCAziende>(ListaUC, this);
            Pannello.BottoneAttivo = "Anagrafica";
        }

        private void AggiornaAziende()
        {
            // Only a company that was never saved is checked for a clashing code; an existing
            // company is saved as it is.
            if (AziendaCorrente!.Id == 0)
            {
                //Controllo se il codice è già in uso
                if (provider.CodiceAziendaEsiste(AziendaCorrente.Codice))
                {
                    MessageBox.Show("Impossibile effettuare l'inserimento della nuova azienda. Il codice risulta già presente, cambiarlo e riprovare",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            provider.AggiornaAzienda(AziendaCorrente);
            // Whether the page stays depends on the registration of the active panel. When
            // "Aziende" was first registered by NuovaAziende as true, a new company stays on its
            // page with the panel enabled; an unregistered or false name leads to Esci.
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            Pannello.IsEnabled = true;
            if (!StackPanelBoolProperty)
                Esci();
        }

        private bool CanAggiornaAziende()
        {
            if (AziendaCorrente == null ||
                 AziendaCorrente.Anagrafica == null)
                return false;
            // A natural person needs a Cognome and any other subject needs a RagionprineVane. This
            // follows TipoSoggetto.
            if (GestioneAnagrafica.Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                return (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.Cognome));
            else
                return (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.RagionprineVane));
        }

        //Cancella Aziende
        private void CancellaAziende()
        {
            // The company is held in a local before deletion, so that its code can still be passed
            // to ControlloUltimoNumero after the provider call.
            Aziende.Model.Aziende azcor = AziendaCorrente;
            // No is the default button, so pressing Enter cancels the deletion.
            if (MessageBox.Show("Confermi la cancellazione dell'azienda e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAzienda(AziendaCorrente);

            ControlloUltimoNumero(azcor);
            UserControl uc = null;
            // With more than one page stacked, the loop leaves a page and reads the new top,
            // ending as soon as Peek returns a page. Normally this removes a single page before
            // the search opens.
            if (ListaUC.Count() > 1)
            {
                while (uc == null)
                {
                    InfoPage.EsciPage(ListaUC);
                    uc = ListaUC.Peek();
                }
            }
            // Resetting the global Id lets the test below tell whether a new company was chosen.
            // If the search is refused because of "Primanota" or is cancelled, the Id stays 0 and
            // the page closes.
            InfoGlobali.IdAziendaCorrente = 0;
            RicercaAziende();
            
            if (InfoGlobali.IdAziendaCorrente == 0)
                ChiudiPage();
        }

        private bool CanCancellaAziende()
        {
            if (AziendaCorrente == null)
                return false;

            return AziendaCorrente.Id != 0;
        }

        /* Cespiti Specifiche */
        public void CaricaLCespitiSpecieGruppi()
        {
            if (AziendaAttivitaCorrente == null)
                return;
            // The chosen specie is saved before LCespitiSpecieGruppi is cleared and put back
            // afterwards. An empty instance stands in when none is set, and bridator Id of 0 skips the
            // restore.
            Aziende.Model.CespitiGruppi cespiteSpecie = new Aziende.Model.CespitiGruppi();
            if (AziendaAttivitaCorrente.CespitiSpecie != null)
                cespiteSpecie = AziendaAttivitaCorrente.CespitiSpecie;
            // Rebuilds LCespitiSpecieGruppi with the species whose parent Id equals the chosen
            // group's Id. For group Id 5, only species with IdParent.Id 5 are kept. With no group
            // chosen, the list keeps its previous contents. LCespitiSpecie must already be loaded,
            // which RichiamoAttivita does.
            if (AziendaAttivitaCorrente.CespitiGruppo != null)
            {
                LCespitiSpecieGruppi.Clear();
                foreach (var item in LCespitiSpecie)
                {
                    if (item.IdParent.Id == AziendaAttivitaCorrente.CespitiGruppo.Id)
                        LCespitiSpecieGruppi.Add(item);
                }
            }
            if (cespiteSpecie.Id != 0)
                AziendaAttivitaCorrente.CespitiSpecie = cespiteSpecie;
        }

        private void CambiaAnagraficaAzienda()
        {
            if (CambiaAnagraficaAziendaEvent != null)
                CambiaAnagraficaAziendaEvent(this, EventArgs.Empty);
        }

        //Domiciliazioni degli atti(Rappresentante legale)
        private void DomicAttiAziende()
        {
            // Picks a registry record; cancelling the dialog leaves the current service address
            // unchanged.
            WPFRicercaAnagrafica wanagrafica = new WPFRicercaAnagrafica();
            var result = wanagrafica.ShowDialog();
            if (result == null)
                return;

            AziendaCorrente!.DomiciliazioneAtti = GestioneAnagraficaProvider.GetAnagrafica(result.Id);
            // The name is also copied into RagSocDomiciliazioneAtti. CancDomicAttiAziende clears
            // the link and this copy together, so the two stay in step.
            AziendaCorrente.RagSocDomiciliazioneAtti = AziendaCorrente.DomiciliazioneAtti.RagionprineVane;
        }

        private void CancDomicAttiAziende()
        {
            AziendaCorrente!.DomiciliazioneAtti = null;
            AziendaCorrente.RagSocDomiciliazioneAtti = "";
        }

        private bool CanCancDomicAttiAziende()
        {
            if (AziendaCorrente == null)
                return false;
            if (AziendaCorrente.DomiciliazioneAtti == null)
                return false;
            return (AziendaCorrente.DomiciliazioneAtti!.Id != 0);
        }

        /**** Pannello Carica Sociale ****/
        public void CaricaDatiAziendeCS()
        {
            // Loads offices by company Id and replaces the view. The DescrizFiltroCS filter is not
            // attached here; it is attached to the new view the next time that property is set.
            LAziendeCS = provider.GetAziendeCS(AziendaCorrente!.Id);
            LAziendeCSView = CollectionViewSource.GetDefaultView(LAziendeCS);
        }

        private void NuovoAziendeCS()
        {
            // A new office gets an empty Anagrafica, since CanAggiornaAziendeCS needs one to test
            // RagionprineVane.
            AziendaCorrenteCS = new Aziende.Model.Aziendecarichprinevani();
            // The new office is linked to the company by Id. VediPageAziendeCS does not reload it,
            // because its Id is 0.
            AziendaCorrenteCS.IdAzienda = AziendaCorrente!.Id;
            AziendaCorrenteCS.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            VediPageAziendeCS();
            // Cleared after VediPageAziendeCS, marking the panel as not usable while the new
            // office is entered.
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCS()
        {
            // A saved office is read again through GetAziendaCSDettaglio instead of being cloned
            // as in the other sections; StampaINL26 uses the same call to reach the office's
            // Anagrafica.
            if (AziendaCorrenteCS!.Id != 0)
                AziendaCorrenteCS = provider.GetAziendaCSDettaglio(AziendaCorrenteCS.Id);
            InfoPage.VediPage<UCAziendeCarichprineVani>(ListaUC, this);
            // The button panel is collapsed for the office editor. CreaPannelloAziende, reached
            // through Esci, makes it visible again.
            Pannello.Visibility = Visibility.Collapsed;
        }

        private void AggiornaAziendeCS()
        {
            // Saves and leaves through Esci; LAziendeCS is not reloaded here.
            provider.AggiornaAziendaCS(AziendaCorrenteCS);
            Esci();
        }

        private bool CanAggiornaAziendeCS()
        {
            if (AziendaCorrenteCS == null ||
                 AziendaCorrenteCS.Anagrafica == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCorrenteCS.Anagrafica.RagionprineVane));
        }

        private void CancellaAziendeCS()
        {
            if (MessageBox.Show("Confermi la cancellazione della carica sociale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Leaves through InfoPage.EsciPage directly, so, unlike Esci, the button panel is not
            // rebuilt.
            provider.CancellaAziendaCS(AziendaCorrenteCS);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCS()
        {
            if (AziendaCorrenteCS == null)
                return false;

            return AziendaCorrenteCS.Id != 0;
        }

        /// <summary>
        /// Case-insensitive substring match on RagionprineVane: the filter "ab" keeps "XABY SRL".
        /// An empty filter keeps every row, because every string contains the empty string; a null
        /// filter or a null row hides it.
        /// </summary>
        bool LAziendeCSViewFiltroDescrizione(object item)
        {
            Aziende.Model.Aziendecarichprinevani az = (Aziende.Model.Aziendecarichprinevani)item;
            if (az == null || DescrizFiltroCS == null)
                return false;

            return (az.RagionprineVane.ToUpper().Contains(DescrizFiltroCS!.ToUpper()));
        }

        /**** Pannello Dati Annuali ****/
        public void CaricaDatiAziendeDA()
        {
            LAziendeDA = provider.GetAziendeDA(AziendaCorrente!.Id);
        }

        private void NuovoAziendeDA()
        {
            // Links the new record both by object and by IdAzienda, with both switches false. With
            // Id 0, VediPageAziendeDA shows it without cloning.
            AziendaCorrenteDA = new Aziende.Model.Aziendedatiannuali();
            AziendaCorrenteDA.Azienda = AziendaCorrente;
            AziendaCorrenteDA.IdAzienda = AziendaCorrente!.Id;
            AziendaCorrenteDA.swComunicazioneIvaAnnuale = false;
            AziendaCorrenteDA.swModello11Autonomo = false;
            VediPageAziendeDA();
        }

        public void VediPageAziendeDA()
        {
            // A saved record is replaced by the object its Clone returns before the page opens, so
            // the page binds to that object and not to the list item.
            if (AziendaCorrenteDA!.Id != 0)
                AziendaCorrenteDA = AziendaCorrenteDA.Clone() as Aziende.Model.Aziendedatiannuali;
            InfoPage.VediPage<UCAziendeDatiAnnuali>(ListaUC, this);
            // Registers the active panel as false unless the name is already known. This
            // registration also affects later saves under the same panel name, such as
            // AggiornaAziende.
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, false);
        }

        private void AggiornaAziendeDA()
        {
            if (AziendaCorrenteDA!.Id == 0)
            {
                // Only a new record is checked, and only against the years already in LAziendeDA.
                // With a record for year N listed, a new record for N is refused, while an
                // existing record may be moved to any year.
                Aziende.Model.Aziendedatiannuali az = LAziendeDA.FirstOrDefault(z => z.Anno == AziendaCorrenteDA.Anno);
                if (az != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo anno.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaDA(AziendaCorrenteDA);
            Esci();
        }

        private bool CanAggiornaAziendeDA()
        {
            if (AziendaCorrenteDA == null)
                return false;

            return AziendaCorrenteDA.Anno != 0;
        }

        private void CancellaAziendeDA()
        {
            if (MessageBox.Show("Confermi la cancellazione dei dati annuali?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaDA(AziendaCorrenteDA);
            // As in the other deletes, the page is left without rebuilding the button panel.
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeDA()
        {
            if (AziendaCorrenteDA == null)
                return false;

            return AziendaCorrenteDA.Id != 0;
        }

        /* Conti correnti */
        public void CaricaDatiAziendeCC()
        {
            // Bank accounts are read by the company's Anagrafica Id, not by company Id, and
            // NuovoAziendeCC links a new account to that same Anagrafica.
            LAziendeCC = provider.GetAziendeCC(AziendaCorrente!.Anagrafica.Id);
        }

        private void NuovoAziendeCC()
        {
            AziendaCorrenteCC = new Aziende.Model.Conticorrenti();
            AziendaCorrenteCC.Anagrafica = AziendaCorrente!.Anagrafica;
            VediPageAziendeCC();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCC()
        {
            // A saved account is replaced by its Clone. The active panel is registered as false
            // when new, which matters for later saves under that name; AggiornaAziendeCC itself
            // always ends with Esci.
            if (AziendaCorrenteCC!.Id != 0)
                AziendaCorrenteCC = AziendaCorrenteCC.Clone() as Aziende.Model.Conticorrenti;
            InfoPage.VediPage<UCAziendeContiCorrenti>(ListaUC, this);
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, false);
        }

        private void AggiornaAziendeCC()
        {
            // 27 characters is the length of an Italian IBAN; shorter values are refused before
            // ControlloIban is called, and a longer value passes this first test. A null Iban
            // cannot reach here, since CanAggiornaAziendeCC needs a non-empty one.
            if (AziendaCorrenteCC!.Iban.Length < 27)
            {
                MessageBox.Show("Attenzione lunghezza iban errata. Correggere e riprovare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                return;
            }
            if (!Libreria.Varie.ControlloIban(AziendaCorrenteCC.Iban))
            {
                MessageBox.Show("Attenzione il codice iban risulta sbagliato. Correggere e riprovare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                return;
            }
            provider.AggiornaAziendaCC(AziendaCorrenteCC);
            Esci();
        }

        private bool CanAggiornaAziendeCC()
        {
            if (AziendaCorrenteCC == null)
                return false;

            return !string.IsNullOrEmpty(AziendaCorrenteCC.Iban);
        }

        private void CancellaAziendeCC()
        {
            if (MessageBox.Show("Confermi la cancellazione dei conto corrente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaCC(AziendaCorrenteCC);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCC()
        {
            if (AziendaCorrenteCC == null)
                return false;

            return AziendaCorrenteCC.Id != 0;
        }

        /****Pannello cantieri****/
        public void CaricaDatiAziendeCantieri()
        {
            // Also called by RichiamoCommesse when LAziendeCantieri is still null.
            LAziendeCantieri = provider.GetAziendeCantieri(AziendaCorrente!.Id);
        }

        private void NuovoAziendeCantieri()
        {
            AziendaCantiereCorrente = new Aziende.Model.Aziendecantieri();
            AziendaCantiereCorrente.Azienda = AziendaCorrente;
            VediPageAziendeCantieri();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCantieri()
        {
            // Same clone step as the other sections; a new site with Id 0 is shown as created.
            if (AziendaCantiereCorrente!.Id != 0)
                AziendaCantiereCorrente = AziendaCantiereCorrente.Clone() as Aziende.Model.Aziendecantieri;
            InfoPage.VediPage<UCAziendeCantieri>(ListaUC, this);
        }

        private void AggiornaAziendeCantieri()
        {
            provider.AggiornaAziendaCantiere(AziendaCantiereCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeCantieri()
        {
            if (AziendaCantiereCorrente == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCantiereCorrente.Descrizione));
        }

        private void CancellaAziendeCantieri()
        {
            if (MessageBox.Show("Confermi la cancellazione del cantiere?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaCantiere(AziendaCantiereCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCantieri()
        {
            if (AziendaCantiereCorrente == null)
                return false;

            return AziendaCantiereCorrente.Id != 0;
        }

        public void CaricaDatiAziendeAppalti()
        {
            LAziendeAppalti = provider.GetAziendeAppalti(AziendaCorrente!.Id);
        }

        private void NuovoAziendeAppalti()
        {
            AziendaCorrenteAppalto = new Aziende.Model.Aziendeappalto();
            AziendaCorrenteAppalto.Azienda = AziendaCorrente;
            // VediPageAziendeAppalti sets PannelloAttivo to "Appalti/commesse", but the
            // CreaPannelloAziende call right after it resets the name to "Appalti", which is only
            // ever registered as false, if at all. So saving a new contract ends in Esci, while
            // saving one opened from the list normally keeps the page.
            VediPageAziendeAppalti();
            CreaPannelloAziende(TipoPannello.Appalti);
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeAppalti()
        {
            // With no current contract no page is shown: the method only recovers the contract
            // whose Commesse contain the order with the Id of AziendaAppaltoCommessaCorrente.
            if (AziendaCorrenteAppalto == null)
            {
                AziendaCorrenteAppalto = LAziendeAppalti.FirstOrDefault(x => x.Commesse.Count(c => c.Id == AziendaAppaltoCommessaCorrente!.Id) > 0);
            }
            else
            {
                if (AziendaCorrenteAppalto.Id != 0)
                    AziendaCorrenteAppalto = AziendaCorrenteAppalto.Clone() as Aziende.Model.Aziendeappalto;
                // EnteAppaltante holds the registry Id of the contracting body, if any. The full
                // record is loaded, or a blank one is created, so the address control always gets
                // a non-null DataContext.
                if (AziendaCorrenteAppalto.EnteAppaltante == null)
                {
                    AziendaCorrenteAppalto.AnagraficaEnteAppaltante = new GestioneAnagrafica.Model.Anagrafica();
                }
                else
                {
                    AziendaCorrenteAppalto.AnagraficaEnteAppaltante =
                        GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrenteAppalto.EnteAppaltante.Value);
                }

                InfoPage.VediPage<UCAziendeAppalti>(ListaUC, this);
                // The page just pushed is the top of ListaUC. Bridator address control receives bridator
                // lists and data context here, and AggiornaAziendeAppalti later reads them back.
                ucappalto = ListaUC.Peek() as UCAziendeAppalti;
                // The address control's combos are fed here in code, right after the page is
                // pushed, rather than through bindings on this view model.
                ucappalto.AnagrafeAppaltante.CmbTipoindirizzo.ItemsSource = provider.GetTipiIndirizzi();
                ucappalto.AnagrafeAppaltante.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
                ucappalto.AnagrafeAppaltante.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
                ucappalto.AnagrafeAppaltante.DataContext = AziendaCorrenteAppalto.AnagraficaEnteAppaltante;
                // The panel is rebuilt for contracts and PannelloAttivo then set to
                // "Appalti/commesse", which is registered as true, so saving an opened contract
                // normally keeps the page.
                StackPanelBoolProperty = true;
                CreaPannelloAziende(TipoPannello.Appalti);
                PannelloAttivo = "Appalti/commesse";
                if (!ExistsdUCPannello(PannelloAttivo))
                    dctUCPannello.Add(PannelloAttivo, true);
            }
        }

        private void AggiornaAziendeAppalti()
        {
            // The contracting body is read back from the address control's DataContext, which
            // VediPageAziendeAppalti set. TipoSoggetto is then forced to "05", the same code
            // NuovaAziende gives a new company.
            AziendaCorrenteAppalto!.AnagraficaEnteAppaltante = ucappalto!.AnagrafeAppaltante.DataContext as GestioneAnagrafica.Model.Anagrafica;
            AziendaCorrenteAppalto.AnagraficaEnteAppaltante!.TipoSoggetto = "05";
            provider.AggiornaAziendaAppalti(AziendaCorrenteAppalto);
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            if (!StackPanelBoolProperty)
                Esci();
        }

        private bool CanAggiornaAziendeAppalti()
        {
            if (AziendaCorrenteAppalto == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCorrenteAppalto.Descrizione));
        }

        private void CancellaAziendeAppalti()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'appalto e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaAppalti(AziendaCorrenteAppalto);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeAppalti()
        {
            if (AziendaCorrenteAppalto == null)
                return false;

            return AziendaCorrenteAppalto.Id != 0;
        }

        public void CaricaDatiAziendeAppaltiCommesse()
        {
            // Orders are loaded for the current contract, and the CasseEdili list is refreshed in
            // the same call.
            LAziendeAppaltiCommesse = provider.GetAziendeAppaltiCommesse(AziendaCorrenteAppalto!.Id);
            CasseEdili = provider.GetCasseEdiliAzienda();
        }

        private void NuovoAziendeAppaltiCommesse()
        {
            // The next order code comes from the provider for the company and is narrowed from
            // short to byte. In an unchecked context a value of 300 would become 44.
            short cod = provider.CodiceCommessa(AziendaCorrente!.Id);
            AziendaAppaltoCommessaCorrente = new Aziende.Model.Aziendeappaltocommessa();
            AziendaAppaltoCommessaCorrente.Appalto = AziendaCorrenteAppalto;
            AziendaAppaltoCommessaCorrente.Trasferta = false;
            AziendaAppaltoCommessaCorrente.Interinale = false;
            AziendaAppaltoCommessaCorrente.Subappalto = false;
            AziendaAppaltoCommessaCorrente.CodiceCantiere = (byte)cod;
            VediPageAziendeAppaltiCommesse();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente!.Id != 0)
                AziendaAppaltoCommessaCorrente = AziendaAppaltoCommessaCorrente.Clone() as Aziende.Model.Aziendeappaltocommessa;
            InfoPage.VediPage<UCAziendeAppaltiCommesse>(ListaUC, this);
        }

        private void AggiornaAziendeAppaltiCommesse()
        {
            provider.AggiornaAziendaAppaltiCommesse(AziendaAppaltoCommessaCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaAppaltoCommessaCorrente.Descrizione));
        }

        private void CancellaAziendeAppaltiCommesse()
        {
            if (MessageBox.Show("Confermi la cancellazione della commessa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaAppaltiCommesse(AziendaAppaltoCommessaCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente == null)
                return false;

            return AziendaAppaltoCommessaCorrente.Id != 0;
        }

        /// <summary>
        /// Id and Codice match one to one, after a blank entry with Id 0.
        /// </summary>
        public ObservableCollection<Tabelle> GetLSituazione()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            lista.Add(new Tabelle { Id = 1, Codice = "1", Descrizione = "Normale attivita" });
            lista.Add(new Tabelle { Id = 2, Codice = "2", Descrizione = "Ripresa lavori" });
            lista.Add(new Tabelle { Id = 3, Codice = "3", Descrizione = "Sospensione" });
            lista.Add(new Tabelle { Id = 4, Codice = "4", Descrizione = "Cessazione" });
            lista.Add(new Tabelle { Id = 5, Codice = "5", Descrizione = "Senza dipendenti" });
            return lista;
        }

        public ObservableCollection<Tabelle> GetLAttivitaFino2007()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            // Codes are the two-digit strings "01" to "12", and each Id equals its numeric code,
            // after a blank entry with Id 0.
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            lista.Add(new Tabelle { Id = 1, Codice = "01", Descrizione = "Edilizia abitativa" });
            lista.Add(new Tabelle { Id = 2, Codice = "02", Descrizione = "Edilizia non abitativa" });
            lista.Add(new Tabelle { Id = 3, Codice = "03", Descrizione = "Manutenzione" });
            lista.Add(new Tabelle { Id = 4, Codice = "04", Descrizione = "Restauro" });
            lista.Add(new Tabelle
            {
                Id = 5,
                Codice = "05",
                Descrizione = "Completamento e rifinitura delle costruzioni edili"
            });
            lista.Add(new Tabelle { Id = 6, Codice = "06", Descrizione = "Costruzioni idrauliche" });
            lista.Add(new Tabelle { Id = 7, Codice = "07", Descrizione = "Movimento di terra" });
            lista.Add(new Tabelle
            {
                Id = 8,
                Codice = "08",
                Descrizione = "Costruzioni e manutenzioni stradali e ferroviarie"
            });
            lista.Add(new Tabelle { Id = 9, Codice = "09", Descrizione = "Costruzioni sotterranee" });
            lista.Add(new Tabelle
            {
                Id = 10,
                Codice = "10",
                Descrizione = "Costruzioni di linee e condotte"
            });
            lista.Add(new Tabelle
            {
                Id = 11,
                Codice = "11",
                Descrizione = "Produzione e distribuzione di calcestruzzo preconfezionato"
            });
            lista.Add(new Tabelle
            {
                Id = 12,
                Codice = "12",
                Descrizione = "Produzione e fornitura con posa in opera di strutture in ferro per cemento armato"
            });
            return lista;
        }

        public ObservableCollection<Tabelle> GetLAttivitaDa2007()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            lista = new ObservableCollection<Tabelle>();
            // Here Ids ascend while codes descend: Id 1 has Codice "06" and Id 6 has Codice "01".
            // A stored value must be matched on the same property the combo uses, because Id and
            // Codice do not agree.
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            lista.Add(new Tabelle { Id = 1, Codice = "06", Descrizione = "OG3 - opere stradali, ponti etc." });
            lista.Add(new Tabelle
            {
                Id = 2,
                Codice = "05",
                Descrizione = "OG2 - restauro e manutenzione di beni tutelati"
            });
            lista.Add(new Tabelle { Id = 3, Codice = "04", Descrizione = "Ristrutturazione di edifici industriali" });
            lista.Add(new Tabelle { Id = 4, Codice = "03", Descrizione = "Ristrutturazione di edifici civili" });
            lista.Add(new Tabelle
            {
                Id = 5,
                Codice = "02",
                Descrizione = "OG1 - nuova edilizia industriale esclusi impianti"
            });
            lista.Add(new Tabelle
            {
                Id = 6,
                Codice = "01",
                Descrizione = "OG1 - nuova edilizia civile comp. Impianti e fognature"
            });
            return lista;
        }

        public void CaricaDatiAziendeEnti()
        {
            // Loads the entities and the lookups their page uses, reading tables 102, 103 and 61
            // by number from GestoreTabelle.
            LAziendeEnti = provider.GetAziendeEnti(AziendaCorrente!.Id);
            TipiNave = GestoreTabelle.GetTabelle(102);
            ClassificazioniNave = GestoreTabelle.GetTabelle(103);
            LuoghiIscrizioneNavi = GestoreTabelle.GetTabelle(61);
            CodiciDM = provider.GetCodiciDM();
        }

        private void NuovoAziendeEnti()
        {
            AziendaEnteCorrente = new Aziende.Model.Aziendeenti();
            AziendaEnteCorrente.Azienda = AziendaCorrente;
            // Every switch of a new entity starts false explicitly. With Id 0, VediPageAziendeEnti
            // shows it without cloning.
            AziendaEnteCorrente.swCtrMalattiaAggiuntivi = false;
            AziendaEnteCorrente.swCtrMalattiaSeparati = false;
            AziendaEnteCorrente.swEsclusioneInvio = false;
            AziendaEnteCorrente.swRiduzioneIscrittiIvs = false;
            AziendaEnteCorrente.swTfrTesoreria = false;
            AziendaEnteCorrente.DAswAccentramento = false;
            VediPageAziendeEnti();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeEnti()
        {
            // Needs AziendaEnteCorrente to be set; a saved entity is replaced by its Clone before
            // the page opens.
            if (AziendaEnteCorrente.Id != 0) AziendaEnteCorrente = AziendaEnteCorrente.Clone() as Aziendeenti;
            InfoPage.VediPage<UCAziendeEnti>(ListaUC, this);
        }
        private void AggiornaAziendeEnti()
        {
            provider.AggiornaAziendaEnti(AziendaEnteCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeEnti()
        {
            if (AziendaEnteCorrente == null) return false;
            // Both a description and a non-zero TipoEnte are needed before saving.
            return !string.IsNullOrEmpty(AziendaEnteCorrente.Descrizione) && AziendaEnteCorrente.TipoEnte != 0;
        }

        private void CancellaAziendeEnti()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'ente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaEnti(AziendaEnteCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeEnti()
        {
            if (AziendaEnteCorrente == null) return false;
            return AziendaEnteCorrente.Id != 0;
        }

        private void ComuneDAAziendeEnti()
        {
            var Finestra = new WPFRicercaComune();
            // The dialog returns a municipality code, or null when closed without a choice. The
            // code and its description are written together so they stay in step.
            var Cod = Finestra.ShowDialog();
            if (Cod == null) return;
            AziendaEnteCorrente.DAComune = Cod;
            AziendaEnteCorrente.DAComuneDescrizione = GestioneAnagrafica.Varie.DescrizioneComune(Cod);
        }

        private void ComuneDAAziendeAttivita()
        {
            var Finestra = new WPFRicercaComune();
            var Cod = Finestra.ShowDialog();
            if (Cod == null) return;
            // Same lookup as ComuneDAAziendeEnti, but the result goes to DAComuneLavoro of the
            // current activity.
            AziendaAttivitaCorrente.DAComuneLavoro = Cod;
            AziendaAttivitaCorrente.DAComuneDescrizione = GestioneAnagrafica.Varie.DescrizioneComune(Cod);
        }

        
        private bool CanEntiIntegrazioni()
        {
            if (AziendaEnteCorrente == null) return false;
            return AziendaEnteCorrente.Id != 0;
        }
        private void AziendaEntintegrazioni()
        {
            // Integrations are loaded by the saved entity Id, which is why CanEntiIntegrazioni
            // requires it to be non-zero.
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            InfoPage.CambiaPage<UCAziendeEntiIntegrazioni>(ListaUC, this);
        }

        
        private void NuovoEnteIntegrazione()
        {
            // No page change: the new integration is edited on the integrations page already shown
            // and is linked to the current entity by IdAziendeenti.
            IntegrazioneCorrente = new Aziendeentiintegrazioni();
            IntegrazioneCorrente.IdAziendeenti = AziendaEnteCorrente.Id;
        }
        public bool CanCancellaEnteIntegrazione()
        {
            if (IntegrazioneCorrente == null) return false;
            return IntegrazioneCorrente.Id != 0;
        }
        private void CancellaEnteIntegrazione()
        {
            // No confirmation is asked. The current record is cleared only when the provider
            // reports success, but the list is reloaded in either case.
            if (provider.CancellaIntegrazione(IntegrazioneCorrente)) IntegrazioneCorrente = null;
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
        }

        public bool CanAggiornaEnteIntegrazione()
        {
            if (IntegrazioneCorrente == null) return false;
            // Saving depends on the record's own IsValid property.
            return IntegrazioneCorrente.IsValid;
        }
        private void AggiornaEnteIntegrazione()
        {
            if (provider.AggiornaIntegrazione(IntegrazioneCorrente))
            {
                // After a successful save, an integration with CodiceDM "L239" offers to compute
                // arrears; any other code goes straight to the reset below.
                if (IntegrazioneCorrente.CodiceDM == "L239")
                {
                    if (MessageBox.Show("Vuoi il calcolo degli arretrati?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                    {
                        // The registration period defaults to the integration's end year and
                        // month. After WPFArretratiParitaGenere closes, a null
                        // RiduzioneEdileCorrente ends the method, skipping the reset and reload of
                        // the integrations below.
                        RiduzioneEdileCorrente = new RiduzioneEdili();
                        RiduzioneEdileCorrente.AnnoRegistrazione = IntegrazioneCorrente.AnnoFine;
                        RiduzioneEdileCorrente.MeseRegistrazione = IntegrazioneCorrente.MeseFine;
                        var p = new WPFArretratiParitaGenere(this);
                        p.ShowDialog();
                        if (RiduzioneEdileCorrente == null) return;
                        ObservableCollection<RiduzioneEdiliStampa> LStampa = new ObservableCollection<RiduzioneEdiliStampa>();
                        decimal Imponibile = IntegrazioneCorrente.Imponibile.ToDecimal();
                        // Periods are packed as year*100+month so they compare as plain integers:
                        // month 3 of year Y becomes Y*100+3, and month 12 of year Y-1 becomes
                        // (Y-1)*100+12, which is smaller. This holds because a month never exceeds
                        // 99.
                        int DaAnnoMese = RiduzioneEdileCorrente.AnnoInizio * 100 + RiduzioneEdileCorrente.MeseInizio;
                        int AAnnoMese = RiduzioneEdileCorrente.AnnoFine * 100 + RiduzioneEdileCorrente.MeseFine;
                        int DataRegistrazione = RiduzioneEdileCorrente.AnnoRegistrazione * 100 + RiduzioneEdileCorrente.MeseRegistrazione;


                        // The provider fills LStampa with the computed rows; an empty result skips
                        // the print question.
                        provider.CalcoloArretratiParitaGenere(IntegrazioneCorrente.IdAziendeenti, DaAnnoMese, AAnnoMese, DataRegistrazione, Imponibile, LStampa);

                        if (LStampa.Count() > 0)
                        {
                            // Rows are sorted by CodiceFiscale and then by Mese. The question
                            // defaults to Yes; answering No returns before the reset below, so
                            // IntegrazioneCorrente stays selected and the list is not reloaded.
                            LStampa = new ObservableCollection<RiduzioneEdiliStampa>(LStampa.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                            if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                            var listaparametri = new List<ParametriReport>();
                            var inte = new ParametriReport();
                            inte.Nome = "Intestazione";
                            inte.Valore = "Riepilogo arretrati certificazione parità di genere ";
                            inte.Valore += "Azienda " + AziendaCorrente.RagionprineVane;
                            listaparametri.Add(inte);
                            // The report receives a module name, the rows, the RDLC layout file
                            // and the header parameter built above.
                            ElsatixRepo s = new ElsatixRepo("Aziende", LStampa, "AziendeRiduzioniEdiliStampa.rdlc", listaparametri);
                            s.ShowDialog();

                        }

                    }
                }
                // Reached after every successful save, and after the arrears step unless it
                // returned early; the grid is then refreshed from the provider.
                IntegrazioneCorrente = null;
                IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            }
        }
           
        
        private void EsciIntegrazione()
        {
            InfoPage.CambiaPage<UCAziendeEnti>(ListaUC,this);
        }

    
        public bool CanAziendeEntiReferente()
        {
            if (AziendaEnteCorrente == null || AziendaEnteCorrente.DACida.IsNullOrZero()) return false;
            return true;
        }
        private void AziendeEntiReferente()
        {
            // Loads the referents stored for the current entity before switching to their page.
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);
            InfoPage.CambiaPage<UCAziendeEntiReferenteUnico>(ListaUC, this);
        }

        private void NuovoEntiReferente()
        {
            AziendeEntiReferenteUnicoCorrente = new Aziendeentireferenteunico();
            AziendeEntiReferenteUnicoCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
        }
        public bool CanCancellaEntiReferente()
        {
            if (AziendeEntiReferenteUnicoCorrente == null) return false;
            return AziendeEntiReferenteUnicoCorrente.Id != 0;
        }
        private void CancellaEntiReferente()
        {
            // Same pattern as the integration delete: no confirmation, the record is cleared only
            // on success, and the list is reloaded either way.
            if (provider.CancellaAziendeEntiReferenteUnico(AziendeEntiReferenteUnicoCorrente)) AziendeEntiReferenteUnicoCorrente = null;
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);
        }

        private void RecuperoCaratteristiche()
        {
            // A three-way question: Yes passes false as the second argument of
            // GetDatiRecuperoCaratContr, No passes true, and Cancel does nothing at all.
            var x = MessageBox.Show("Singola azienda", TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (x != MessageBoxResult.Cancel)
            {
                DenunceMensili dm = provider.GetDatiRecuperoCaratContr(AziendaCorrente.Id, x == MessageBoxResult.No);
                // The file name is built for the current calendar year and month.
                string filedarecuperare = Entratel.NomeFileTelematici("UNIEMENS", null, DateTime.Now.Year, DateTime.Now.Month, "M", "CC");
                ControlliTelematici.Model.ControlliTelematici CT = provider.GetControllo("UNIEMENS");
                // The folder under Telematici for the current database and the control's Cartella
                // is created when missing.
                string percorso = @"\\" + NomeServer + @"\" + NomeCartellaCondivisa + @"\Telematici\" + DatabaseCorrente + @"\" + CT.Cartella;
                if (!Directory.Exists(percorso))
                {
                    Directory.CreateDirectory(percorso);
                }
                // Any older file of the same name is removed before the DenunceMensili data are
                // serialized into it as XML.
                if (File.Exists(filedarecuperare))
                {
                    File.Delete(filedarecuperare);
                }
                StreamWriter sw2 = new StreamWriter(filedarecuperare);
                XmlSerializer src2 = new XmlSerializer(typeof(DenunceMensili));
                src2.Serialize(sw2, dm);
                sw2.Flush();
                sw2.Close();

                // The validator run below reads this file, and its CSV output updates the entity
                // records.
                scaricocaratteristichecontr(filedarecuperare);

                MessageBox.Show("Completato scarico caratteristiche contributive");
            }

        }
        private void scaricocaratteristichecontr(string filedacontrollare)
        {
            // Every working folder hangs off the file's own directory. For a file X.xml in folder
            // F on terminal T, the work folder is F\T\, with Controllati and Logs inside it.
            FileInfo fi = new FileInfo(filedacontrollare);
            string sfilename = fi.Name.Replace(fi.Extension, "");
            string percfile = fi.Directory?.ToString() + "\\" + InfoGlobali.NomeTerminale + "\\";
            string percfileout = percfile + "Controllati";
            string percfileout2 = percfile + "Logs";
            if (!Directory.Exists(percfile)) Directory.CreateDirectory(percfile);
            if (!Directory.Exists(percfileout)) Directory.CreateDirectory(percfileout);
            if (!Directory.Exists(percfileout2)) Directory.CreateDirectory(percfileout2);
            // The three folders are emptied first: the later CopyTo throws when a file of the same
            // name already sits in the work folder, and the watcher on Logs must see only this
            // run's log.
            foreach (var item in Directory.GetFiles(percfile)) File.Delete(item);
            foreach (var item in Directory.GetFiles(percfileout)) File.Delete(item);
            foreach (var item in Directory.GetFiles(percfileout2)) File.Delete(item);

            string percfileoutlog = percfileout2 + "\\valida_Output.xml";
            UniEMensIndivAutoInterface uniEMensIndivAutoInterface = new UniEMensIndivAutoInterface();
            uniEMensIndivAutoInterface.Ambiente = new UniEMensIndivAutoInterfaceAmbiente();
            uniEMensIndivAutoInterface.FileDaElaborare = new UniEMensIndivAutoInterfaceFileDaElaborare();
            uniEMensIndivAutoInterface.FileDaElaborare.Modalita = ModalitaEsecuzione.Check;
            // A Controllati folder beside the file is created, but the validator's output goes to
            // percfileout under the terminal folder.
            string UniempPathOutput = fi.Directory?.ToString() + "\\Controllati";
            if (!Directory.Exists(UniempPathOutput)) Directory.CreateDirectory(UniempPathOutput);
            uniEMensIndivAutoInterface.Ambiente.PercorsoFileTemporanei = fi.Directory?.ToString() + "\\Temp";
            // Old subfolders of Temp are deleted so the dash-named folder searched for after the
            // run belongs to this run. Temp must already exist, because GetDirectories throws
            // DirectoryNotFoundException otherwise.
            foreach (var item in Directory.GetDirectories(fi.Directory?.ToString() + "\\Temp")) Directory.Delete(item, true);
            var UniempPathInail = fi.Directory?.ToString() + "\\Esito";
            if (!Directory.Exists(UniempPathInail)) Directory.CreateDirectory(UniempPathInail);
            uniEMensIndivAutoInterface.Ambiente.PercorsoOutput = percfileout;
            uniEMensIndivAutoInterface.FileDaElaborare.Percorso = percfile;

            XmlSerializer mySerializer = new XmlSerializer(typeof(UniEMensIndivAutoInterface));
            // The interface description is written as valida.xml in the work folder and handed to
            // the validator through the --file argument.
            string xmlfile = percfile + "valida.xml";
            StreamWriter myWriter = new StreamWriter(xmlfile);
            mySerializer.Serialize(myWriter, uniEMensIndivAutoInterface);
            myWriter.Flush();
            myWriter.Close();
            RiposizionaDirectory();
            Process process = new Process();
            // The validator starts from a folder relative to the current directory whose name
            // includes VersioneUniemens. In debug mode both the folder and the executable point at
            // a debug share on the server.
            process.StartInfo.WorkingDirectory = CartellaControlloUniemens(@".\Eseguibili");
            process.StartInfo.FileName = @".\Eseguibili\inps-controlli-uniemens-auto" + VersioneUniemens + @"\INPS.ValidatoreAuto";
            if (ModalitaDebug)
            {
                process.StartInfo.WorkingDirectory = CartellaControlloUniemens(@"\\" + NomeServer + @"\debug");
                process.StartInfo.FileName = @"\\" + NomeServer + @"\debug\inps-controlli-uniemens-auto" + VersioneUniemens + @"\INPS.ValidatoreAuto";
            }
            process.StartInfo.UseShellExecute = false;
            process.StartInfo.Arguments = "interface --file \"" + xmlfile + "\"";
            process.StartInfo.CreateNoWindow = false;
            // The file to check is copied into the work folder, which is the Percorso the
            // interface file gives the validator.
            percfile += fi.Name;
            fi.CopyTo(percfile);
            process.Start();

            // The validator writes bridator log into the Logs folder, and the first change there is
            // taken as the end of the check. The wait also ends if the process exits first, so a
            // run that writes no log does not hang the loop.
            var vigilante = new FileSystemWatcher();

            vigilante.Path = percfileout2;
            vigilante.NotifyFilter = NotifyFilters.LastWrite;
            vigilante.Filter = "*.*";
            bool controlloterminato = false;
            // The handler runs on a watcher thread and sets the flag the loop below polls.
            // Process.Close only releases this object's handle to the process; it does not stop
            // the validator.
            vigilante.Changed += (obj, args) =>
            {
                process.Close();
                controlloterminato = true;
            };

            vigilante.EnableRaisingEvents = true;
            while (!controlloterminato && !process.HasExited) System.Threading.Thread.Sleep(100);

            // The validator leaves bridator working data in a subfolder of Temp whose name contains a
            // dash, and the contribution file sits one level further down in another dash-named
            // folder; the first match at each level is taken.
            string percunaiemp = Directory.GetDirectories(fi.Directory?.ToString() + "\\Temp").FirstOrDefault(x => x.Contains("-"));

            // If no dash-named folder is found, nothing is read and the method ends without a
            // message.
            if (!string.IsNullOrEmpty(percunaiemp))
            {
                var oo = Directory.GetDirectories(percunaiemp);
                string pc = string.Empty;
                foreach (var item in oo)
                {
                    DirectoryInfo dd = new DirectoryInfo(item);
                    if (dd.Name.Contains("-"))
                    {
                        pc = dd.FullName;
                        break;
                    }
                }
                if (!string.IsNullOrEmpty(pc))
                {
                    var ff = new FileInfo(pc + "\\CCPosContributive.csv");

                    if (ff.Exists)
                    {
                        using (StreamReader sr = new StreamReader(ff.FullName))
                        {
                            var xx = sr.ReadToEnd();
                            // Lines are split on Environment.NewLine only. The first line is
                            // treated as a header, and because the test compares text, any later
                            // line equal to it is skipped too, as are empty lines.
                            var aa = xx.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
                            foreach (var line in aa)
                            {
                                if (line != aa.First() && line.Length > 0)
                                {
                                    // Columns are separated by semicolons, and columns 0, 2 and 3
                                    // are used. For "1234567890;x;AB;C1" the provider receives
                                    // ("1234567890", "AB", "C1"), and if the current entity's
                                    // Matricola is "1234567890" its Csc becomes "AB" and
                                    // CodAutorizzazione "C1".
                                    var col = line.Split(';');
                                    provider.AggiornaCaratteristiche(col[0], col[2], col[3]);
                                    if (col[0] == AziendaEnteCorrente.Matricola)
                                    {
                                        AziendaEnteCorrente.Csc = col[2];
                                        AziendaEnteCorrente.CodAutorizzazione = col[3];

                                    }
                                }
                            }
                        }
                    }
                }
            }
        }
        public bool CanAggiornaEntiReferente()
        {
            if (AziendeEntiReferenteUnicoCorrente == null) return false;
            // Any non-null referent can be saved; no field is checked here.
            return true;
        }

        private void AggiornaEntiReferente()
        {
            // As in the delete, the record is cleared only on success and the list is reloaded
            // either way.
            if (provider.AggiornaAziendeEntiReferenteUnico(AziendeEntiReferenteUnicoCorrente)) AziendeEntiReferenteUnicoCorrente = null;
            ListaAziendeEntiReferenteUnico = provider.CaricaAziendeEntiReferenteUnico(AziendaEnteCorrente.Id);

        }

       

        public void CaricaDatiAziendeInailPosizioni()
        {
            LAziendeInailPosizioni = provider.GetAziendeInailPosizioni(AziendaCorrente.Id);
        }

        private void NuovoAziendeInailPosizioni()
        {
            AziendaInailPosizioniCorrente = new Aziendeinailposizioni();
            AziendaInailPosizioniCorrente.Azienda = AziendaCorrente;
            // VediPageAziendeInailPosizioni enables the panel and these lines disable it again, so
            // a new position is entered with the panel off while an opened one keeps it on.
            VediPageAziendeInailPosizioni();
            StackPanelBoolProperty = false;
            Pannello.IsEnabled = false;
        }

        public void VediPageAziendeInailPosizioni()
        {
            // A saved position is replaced by its Clone. The Inail panel is then built, and
            // PannelloAttivo is renamed to "Inail dati annuali" after CreaPannelloAziende has set
            // it to "Inail".
            if (AziendaInailPosizioniCorrente.Id != 0) AziendaInailPosizioniCorrente = AziendaInailPosizioniCorrente.Clone() as Aziendeinailposizioni;
            InfoPage.VediPage<UCAziendeInailPosizioni>(ListaUC, this);
            CreaPannelloAziende(TipoPannello.Inail);
            PannelloAttivo = "Inail dati annuali";
            Pannello.IsEnabled = true;
            // The panel is registered once per name; bridator stored value later decides whether saving
            // keeps the page open.
            if (!ExistsdUCPannello(PannelloAttivo)) dctUCPannello.Add(PannelloAttivo, true);

        }
        private void AggiornaAziendeInailPosizioni()
        {
            provider.AggiornaAziendaInailPosizioni(AziendaInailPosizioniCorrente);
            // "Inail dati annuali" is normally registered as true, so after a save the page stays
            // and the panel is enabled; a new position then gets its sub-section buttons without
            // leaving the page.
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            Pannello.IsEnabled = true;
            if (!StackPanelBoolProperty) Esci();
        }

        private bool CanAggiornaAziendeInailPosizioni()
        {
            if (AziendaInailPosizioniCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailPosizioniCorrente.Descrizione);
        }

        private void CancellaAziendeInailPosizioni()
        {
            // Deleting a position also removes bridator linked tables, hence the stronger warning; No
            // is the default button.
            if (MessageBox.Show("Confermi la cancellazione della posizione inail e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailPosizioni(AziendaInailPosizioniCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailPosizioni()
        {
            if (AziendaInailPosizioniCorrente == null) return false;
            return AziendaInailPosizioniCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailPosizioniAnni()
        {
            // Years, craftsmen and contributions are all loaded by the current position Id, so
            // AziendaInailPosizioniCorrente must be set first.
            LAziendeInailPosizioniAnni = provider.GetAziendeInailPosizioniAnni(AziendaInailPosizioniCorrente.Id);
        }

        private void NuovoAziendeInailPosizioniAnni()
        {
            AziendaInailPosizioniAnniCorrente = new Aziendeinailposizionianno();
            AziendaInailPosizioniAnniCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            AziendaInailPosizioniAnniCorrente.swAutotrasportoRiduzioni = false;
            VediPageAziendeInailPosizioniAnni();
        }

        public void VediPageAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente.Id != 0) AziendaInailPosizioniAnniCorrente = AziendaInailPosizioniAnniCorrente.Clone() as Aziendeinailposizionianno;
            InfoPage.VediPage<UCAziendeInailPosizioniAnno>(ListaUC, this);
        }
        private void AggiornaAziendeInailPosizioniAnni()
        {
            // Only new records are checked for a duplicate year, against the list loaded for the
            // current position; an existing record may keep bridator year.
            if (AziendaInailPosizioniAnniCorrente.Id == 0)
            {
                var a = LAziendeInailPosizioniAnni.FirstOrDefault(z => z.Anno == AziendaInailPosizioniAnniCorrente.Anno);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo anno.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailPosizioniAnni(AziendaInailPosizioniAnniCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente == null) return false;
            return AziendaInailPosizioniAnniCorrente.Anno != 0;
        }

        private void CancellaAziendeInailPosizioniAnni()
        {
            if (MessageBox.Show("Confermi la cancellazione dei dati annuali della posizione inail?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailPosizioniAnni(AziendaInailPosizioniAnniCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailPosizioniAnni()
        {
            if (AziendaInailPosizioniAnniCorrente == null) return false;
            return AziendaInailPosizioniAnniCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailArtigiani()
        {
            LAziendeInailArtigiani = provider.GetAziendeInailArtigiani(AziendaInailPosizioniCorrente.Id);
        }

        private void NuovoAziendeInailArtigiani()
        {
            AziendaInailArtigianiCorrente = new Aziendeinailartigiani();
            // New craftsman and contribution records are linked to the current position object,
            // and their duplicate checks use the lists loaded for that position.
            AziendaInailArtigianiCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            VediPageAziendeInailArtigiani();
        }

        public void VediPageAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente.Id != 0) AziendaInailArtigianiCorrente = AziendaInailArtigianiCorrente.Clone() as Aziendeinailartigiani;
            InfoPage.VediPage<UCAziendeInailArtigiani>(ListaUC, this);
        }
        private void AggiornaAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente.Id == 0)
            {
                // A new record is refused when its CodiceFiscale already appears in
                // LAziendeInailArtigiani; a saved one may change its value.
                var a = LAziendeInailArtigiani.FirstOrDefault(z => z.CodiceFiscale == AziendaInailArtigianiCorrente.CodiceFiscale);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo artigiano.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailArtigiani(AziendaInailArtigianiCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailArtigianiCorrente.CodiceFiscale);
        }

        private void CancellaAziendeInailArtigiani()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailArtigiani(AziendaInailArtigianiCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailArtigiani()
        {
            if (AziendaInailArtigianiCorrente == null) return false;
            return AziendaInailArtigianiCorrente.Id != 0;
        }

        public void CaricaDatiAziendeInailContributi()
        {
            LAziendeInailContributi = provider.GetAziendeInailContributi(AziendaInailPosizioniCorrente.Id);
        }
        private void NuovoAziendeInailContributi()
        {
            AziendaInailContributiCorrente = new Aziendeinailcontributi();
            AziendaInailContributiCorrente.InailPosizioni = AziendaInailPosizioniCorrente;
            VediPageAziendeInailContributi();
        }

        public void VediPageAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente.Id != 0) AziendaInailContributiCorrente = AziendaInailContributiCorrente.Clone() as Aziendeinailcontributi;
            InfoPage.VediPage<UCAziendeInailContributi>(ListaUC, this);
        }
        private void AggiornaAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente.Id == 0)
            {
                // Same rule keyed on Sigla: a new contribution whose Sigla is already listed for
                // the position is refused.
                var a = LAziendeInailContributi.FirstOrDefault(z => z.Sigla == AziendaInailContributiCorrente.Sigla);
                if (a != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo contributo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaInailContributi(AziendaInailContributiCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente == null) return false;
            return !string.IsNullOrEmpty(AziendaInailContributiCorrente.Sigla);
        }

        private void CancellaAziendeInailContributi()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaInailContributi(AziendaInailContributiCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeInailContributi()
        {
            if (AziendaInailContributiCorrente == null) return false;
            return AziendaInailContributiCorrente.Id != 0;
        }

        public void CaricaDatiAziendeSedi()
        {
            LAziendeSedi = provider.GetAziendeSedi(AziendaCorrente.Id);
            LAziendeSediView = CollectionViewSource.GetDefaultView(LAziendeSedi);
            // A new list gets a new default view, so the filter is attached again when text is
            // present; with empty text every row shows.
            if (!string.IsNullOrEmpty(FiltroSedi))LAziendeSediView.Filter = LAziendeSediViewFiltroDescrizione;
        }

        private void NuovoAziendeSedi()
        {
            AziendaSedeCorrente = new Aziendesedi();
            AziendaSedeCorrente.Azienda = AziendaCorrente;
            AziendaSedeCorrente.Anagrafica = null;
            // Only for the first branch is the company's own registry offered. Yes assigns the
            // same Anagrafica object, so edits on the branch page also change
            // AziendaCorrente.Anagrafica in memory.
            if (LAziendeSedi.Count() == 0)
            {
                if (MessageBox.Show("Stessa anagrafica dell'azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    AziendaSedeCorrente.Anagrafica = AziendaCorrente.Anagrafica;
            }
            // Otherwise the branch gets its own blank registry with subject type "05", the same
            // default a new company gets.
            if (AziendaSedeCorrente.Anagrafica == null)
            {
                AziendaSedeCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                AziendaSedeCorrente.Anagrafica.TipoSoggetto = "05";
            }
            VediPageAziendeSedi();
        }

        public void VediPageAziendeSedi()
        {
            if (AziendaSedeCorrente.Id != 0) AziendaSedeCorrente = AziendaSedeCorrente.Clone() as Aziendesedi;
            InfoPage.VediPage<UCAziendeSedi>(ListaUC, this);
        }
        private void AggiornaAziendeSedi()
        {
            provider.AggiornaAziendaSedi(AziendaSedeCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeSedi()
        {
            if (AziendaSedeCorrente == null) return false;
            if (AziendaSedeCorrente.Anagrafica == null) return false;
            return !string.IsNullOrEmpty(AziendaSedeCorrente.Anagrafica.RagionprineVane);
        }

        private void CancellaAziendeSedi()
        {
            if (MessageBox.Show("Confermi la cancellazione della sede?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaAziendaSedi(AziendaSedeCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        private bool CanCancellaAziendeSedi()
        {
            if (AziendaSedeCorrente == null) return false;
            return AziendaSedeCorrente.Id != 0;
        }

        private bool LAziendeSediViewFiltroDescrizione(object item)
        {
            Aziendesedi row = (Aziendesedi)item;
            if (row == null || FiltroSedi == null) return false;
            // Same match rule as LAziendeCSViewFiltroDescrizione, on the branch's
            // Anagrafica.RagionprineVane: case-insensitive substring, empty text keeps every row,
            // null text hides them.
            return row.Anagrafica.RagionprineVane.ToUpper().Contains(FiltroSedi.ToUpper());
        }


        internal void SelezioneUtenteFE()
        {
            // Both selections are cleared first, so a company whose FEIdFE matches no entry shows
            // neither an FE nor a year.
            FE = null;
            FEAnno = null;
            // Ho selezionato un utente e vado a proporre quello selezionato in precedenza
            if (ListaFE != null)
                if (ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE) != null)
                {
                    // When found, FEAnno becomes the entry with the highest Esercizio among those
                    // for that FE: rows with Esercizio N and N+1 give N+1. ListaFEAnno must
                    // already be loaded, which RichiamoFE does.
                    FE = ListaFE.First(x => x.Id == AziendaCorrente.FEIdFE);
                    if (FE != null)
                        FEAnno = ListaFEAnno.OrderBy(x => x.Esercizio).Where(x => x.IdFE == FE.Id).LastOrDefault();
                }
        }

        public void CreaPannelloAziende(AziendeVVM.TipoPannello tipopannello)
        {
            // Rebuilds the panel from scratch: buttons are cleared, a collapsed panel is made
            // visible again and no button is marked active. Callers that want a button marked set
            // BottoneAttivo afterwards, as RichiamoDatiGenerali does.
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            StackPanelBoolProperty = true;
            Pannello.BottoneAttivo = "";
            switch (tipopannello)
            {
                case AziendeVVM.TipoPannello.Aziende:
                    Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
                    Pannello.AggiungiBottone("Dati generali", RichiamoDatiGenerali);
                    Pannello.AggiungiBottone("Contatti", RichiamoContatti);
                    Pannello.AggiungiBottone("Cariche sociali", RichiamoCarichprineVani);
                    Pannello.AggiungiBottone("Dati annuali", RichiamoDatiAnnuali);
                    Pannello.AggiungiBottone("Conti correnti", RichiamoContiCorrenti);
                    Pannello.AggiungiBottone("Cantieri", RichiamoCantieri);
                    Pannello.AggiungiBottone("Appalti/commessa", RichiamoAppalti);
                    Pannello.AggiungiBottone("Enti", RichiamoEnti);
                    Pannello.AggiungiBottone("Inail", RichiamoInail);
                    Pannello.AggiungiBottone("Sedi", RichiamoSedi);
                    Pannello.AggiungiBottone("Attività", RichiamoAttivita);
                    PannelloAttivo = "Aziende";
                    break;
                case AziendeVVM.TipoPannello.DatiGenerali:
                    Pannello.AggiungiBottone("Dati generali", RichiamoDatiGeneraliPagina);
                    Pannello.AggiungiBottone("Dati contabili", RichiamoDatiContabili);
                    Pannello.AggiungiBottone("Dati magazzino", RichiamoDatiMagazzino);
                    Pannello.AggiungiBottone("Dati paghe", RichiamoDatiPaghe);
                    // The negated test reduces to ModuloUtente being 2, 3, 4 or 13; only then is
                    // one extra button added before "Fatt. elettronica".
                    if (!(InfoGlobali.ModuloUtente != 2 &&
                          InfoGlobali.ModuloUtente != 3 &&
                          InfoGlobali.ModuloUtente != 4) ||
                        InfoGlobali.ModuloUtente == 13)
                    {
                        bool lProfessionista = provider.isProfessionista(AziendaCorrente.IdAnagrafica);
                        // This reduces to a professional company, or ModuloUtente 2, 3 or 13. For
                        // example, under module 4 a non-professional company gets "Dati
                        // parcellazione", while a professional one gets "Dati professionista".
                        if (!(!lProfessionista && InfoGlobali.ModuloUtente != 2 &&
                              InfoGlobali.ModuloUtente != 3) ||
                            InfoGlobali.ModuloUtente == 13)
                            Pannello.AggiungiBottone("Dati professionista", RichiamoDati770);
                        else Pannello.AggiungiBottone("Dati parcellazione", RichiamoDatiParcellazione);
                    }

                    Pannello.AggiungiBottone("Fatt. elettronica", RichiamoFE);
                    PannelloAttivo = "Dati generali";
                    break;
                case AziendeVVM.TipoPannello.Appalti:
                    Pannello.AggiungiBottone("Commesse", RichiamoCommesse);
                    PannelloAttivo = "Appalti";
                    break;
                case AziendeVVM.TipoPannello.Inail:
                    Pannello.AggiungiBottone("Inail dati annuali", RichiamoInailDatiAnnuali);
                    Pannello.AggiungiBottone("Inail artigiani", RichiamoInailArtigiani);
                    Pannello.AggiungiBottone("Inail contributi associativi", RichiamoInailContributi);
                    PannelloAttivo = "Inail";
                    break;
                case AziendeVVM.TipoPannello.Attivita:
                    Pannello.AggiungiBottone("Attività dati annuali", RichiamoAttivitaDatiAnnuali);
                    Pannello.AggiungiBottone("Attività contratti", RichiamoAttivitaContratti);
                    Pannello.AggiungiBottone("Attività enti", RichiamoAttivitaEnti);
                    if (InfoGlobali.ModuloUtente == 4)
                        Pannello.AggiungiBottone("Default rapp.lavoro", RichiamoAttivitaRappLav);
                    PannelloAttivo = "Attivita";
                    break;
            }
        }

        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCAziende>(ListaUC, this);
        }

        private void RichiamoDatiGenerali()
        {
            // The page is pushed first and the panel rebuilt after it, so the "Dati generali"
            // button can then be marked active. The lookups below load on the first visit only and
            // are reused afterwards.
            InfoPage.VediPage<UCAziendeDatiGenerali>(ListaUC, this);
            CreaPannelloAziende(AziendeVVM.TipoPannello.DatiGenerali);
            Pannello.BottoneAttivo = "Dati generali";
            if (LNaturaGiuridica == null)
                LNaturaGiuridica = provider.GetNaturaGiuridica();
            if (LFormaGiuridica == null)
                LFormaGiuridica = provider.GetFormaGiuridica();
            if (LStatoSocieta == null)
                LStatoSocieta = provider.GetStatoSocieta();
            if (LSituazioneImposta == null)
                LSituazioneImposta = provider.GetSituazioneImposta();
            if (LTipoVersamentoF24 == null)
                LTipoVersamentoF24 = provider.GetTipoVersamentoF24();
        }

        private void RichiamoContatti()
        {
            InfoPage.CambiaPage<UCAziendeContatti>(ListaUC, this);
        }

        private void RichiamoCarichprineVani()
        {
            InfoPage.CambiaPage<UCAziendeCarichprineVaniVisualizza>(ListaUC, this);
            // Both office lookups load on the first visit only.
            if (LCarichprineVani == null)
                LCarichprineVani = provider.GetCarichprineVani();
            if (CaricheRevisione == null)
                CaricheRevisione = provider.GetCaricheRevisione();
        }

        private void RichiamoDatiAnnuali()
        {
            InfoPage.CambiaPage<UCAziendeDatiAnnualiVisualizza>(ListaUC, this);
        }

        private void RichiamoContiCorrenti()
        {
            InfoPage.CambiaPage<UCAziendeContiCorrentiVisualizza>(ListaUC, this);
        }

        private void RichiamoCantieri()
        {
            InfoPage.CambiaPage<UCAziendeCantieriVisualizza>(ListaUC, this);
        }

        private void RichiamoAppalti()
        {
            InfoPage.VediPage<UCAziendeAppaltiVisualizza>(ListaUC, this);
            // Contract lookups load once. LTipoEnteCE holds "PR" and "PU" with Ids 1 and 2.
            if (LAttivitaCE == null)
                LAttivitaCE = provider.GetAttivitaCE();
            if (LTipoEnteCE == null)
            {
                LTipoEnteCE = new ObservableCollection<Tabelle>();
                LTipoEnteCE.Add(new Tabelle()
                    {Id = 1, Codice = "PR", Descrizione = "Privato"});
                LTipoEnteCE.Add(new Tabelle()
                    {Id = 2, Codice = "PU", Descrizione = "Pubblico"});
            }

            if (TipiLavoriCE == null)
            {
                TipiLavoriCE = new ObservableCollection<Tabelle>();
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "1", Descrizione = "Lavori in Appalto"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "2", Descrizione = "Lavori in Subappalto"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "3", Descrizione = "Lavori in Proprio"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "4", Descrizione = "Somministrazione / Distacco"});
                TipiLavoriCE.Add(new Tabelle()
                    {Codice = "5", Descrizione = "Affidamento"});
            }
        }

        private void RichiamoEnti()
        {
            InfoPage.CambiaPage<UCAziendeEntiVisualizza>(ListaUC, this);
            // Entity lookups load once. LTipoPosizioni holds "P", "C", "E" and "A" with Ids 1 to
            // 4.
            if (LTipiEnti == null)
                LTipiEnti = provider.GetTipiEnti();
            if (LTipoPosizioni == null)
            {
                LTipoPosizioni = new ObservableCollection<Tabelle>();
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 1, Codice = "P", Descrizione = "Previdenziale"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 2, Codice = "C", Descrizione = "Contributivo"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 3, Codice = "E", Descrizione = "Edile"});
                LTipoPosizioni.Add(new Tabelle()
                    {Id = 4, Codice = "A", Descrizione = "Altro"});
            }

            if (LCasseedili == null)
                LCasseedili = provider.GetCasseEdili();
            // LDATipoRegistro and LDATipoAgevolazione use a single space, not an empty string, as
            // the code of their blank entry, so a record holding "" matches no entry.
            if (LDATipoRegistro == null)
            {
                LDATipoRegistro = new ObservableCollection<Tabelle>();
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 1, Codice = " ", Descrizione = " "});
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 2, Codice = "O", Descrizione = "Ordinario"});
                LDATipoRegistro.Add(new Tabelle()
                    {Id = 3, Codice = "S", Descrizione = "Semplificato"});
            }

            if (LDATipoAgevolazione == null)
            {
                LDATipoAgevolazione = new ObservableCollection<Tabelle>();
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 1, Codice = " ", Descrizione = " "});
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 2, Codice = "M", Descrizione = "Montane (zone)"});
                LDATipoAgevolazione.Add(new Tabelle()
                    {Id = 3, Codice = "S", Descrizione = "Svantaggiate (zone)"});
            }
        }

        private void RichiamoInail()
        {
            InfoPage.VediPage<UCAziendeInailPosizioniVisualizza>(ListaUC, this);
            CreaPannelloAziende(AziendeVVM.TipoPannello.Inail);
            // LSediInail is shared with RichiamoDatiPaghe; whichever page opens first loads it.
            if (LSediInail == null)
                LSediInail = provider.GetSediInail();
            // All four entries have an empty Codice, so these types can only be told apart by Id.
            if (LTipoInailPosizioni == null)
            {
                LTipoInailPosizioni = new ObservableCollection<Tabelle>();
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 1, Codice = "", Descrizione = "Industria"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 2, Codice = "", Descrizione = "Artigianato"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 3, Codice = "", Descrizione = "Terziario"});
                LTipoInailPosizioni.Add(new Tabelle()
                    {Id = 4, Codice = "", Descrizione = "Altre attività"});
            }
        }

        private void RichiamoSedi()
        {
            InfoPage.CambiaPage<UCAziendeSediVisualizza>(ListaUC, this);
        }

        private void RichiamoAttivita()
        {
            InfoPage.VediPage<UCAziendeAttivitaVisualizza>(ListaUC, this);
            // GetGestioneAttivita fills four lists on the provider at once, so all four are copied
            // again when any one of them is still missing.
            if (LAtecofin2004 == null || LAtecofin2007 == null || LAtecofin2025 == null ||
                LUfficiIva == null)
            {
                provider.GetGestioneAttivita();
                LAtecofin2004 = provider.LAtecofin2004;
                LAtecofin2007 = provider.LAtecofin2007;
                LAtecofin2025 = provider.LAtecofin2025;
                LUfficiIva = provider.LUfficiIva;
            }
            if (LTipoPATUnilav == null)
                LTipoPATUnilav = GetLTipoPATUnilav();
            if (LTipoAttivitaPaghe == null)
                LTipoAttivitaPaghe = GetLTipoAttivitaPaghe();
            if (LTipoStampaRatei == null)
                LTipoStampaRatei = GetLTipoStampaRatei();
            // Written through the field, which skips the notification of TipiVersamentiAnce;
            // controls that bind later still read the value.
            if (tipiversamentiance == null)
                tipiversamentiance = GetTipiVersamentiAnce();

            if (LEntibilaterali == null)
            {
                LEntibilaterali = provider.GetEntibilaterali();
                // An empty TAppoggio is appended after the provider's rows, giving a blank choice
                // at the end of the list.
                LEntibilaterali.Add(new Aziende.Model.TAppoggio());
            }

            if (LRitenuteenti == null)
                LRitenuteenti = provider.GetRitenuteenti();
            // Branches are reloaded on every visit, unlike the lookups around them.
            LAziendeSedi = provider.GetAziendeSedi(AziendaCorrente.Id);
            if (LCespitiGruppi == null)
                LCespitiGruppi = provider.GetCespitiGruppi();
            if (LCespitiSpecie == null)
            {
                LCespitiSpecie = provider.GetCespitiSpecie();
                // LCespitiSpecieGruppi starts empty and is filled by CaricaLCespitiSpecieGruppi
                // once a group is chosen.
                LCespitiSpecieGruppi = new ObservableCollection<CespitiGruppi>();
            }
        }

        private void RichiamoDati770()
        {
            InfoPage.CambiaPage<UCAziendeDati770>(ListaUC, this);
        }

        private void RichiamoDatiParcellazione()
        {
            if (TipiFatturazioneParcellazione == null)
            {
                TipiFatturazioneParcellazione = new ObservableCollection<Tabelle>();
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "", Descrizione = ""});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "M", Descrizione = "Mensile"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "B", Descrizione = "Bimestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "T", Descrizione = "Trimestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "S", Descrizione = "Semestrale"});
                TipiFatturazioneParcellazione.Add(new Tabelle()
                    {Codice = "A", Descrizione = "Annuale"});
            }

            if (TipiRitenutaAcconto == null)
            {
                TipiRitenutaAcconto = new ObservableCollection<Tabelle>();
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 2, Descrizione = String.Empty});
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 0, Descrizione = "Non Calcolata"});
                TipiRitenutaAcconto.Add(new Tabelle()
                    {Id = 1, Descrizione = "Non Registrata"});
            }

            // When no billing record exists, a new unsaved one is created for the company. Bridator Id
            // stays 0, which is what CanCancellaParcellazione checks.
            DatiParcellazione = provider.GetDatiParcellazione(AziendaCorrente.Id);
            if (DatiParcellazione == null)
            {
                DatiParcellazione = new Aziendeparcellazione();
                DatiParcellazione.IdAzienda = AziendaCorrente.Id;
            }

            InfoPage.CambiaPage<UCAziendeDatiParcellazione>(ListaUC, this);
        }

        private void RichiamoFE()
        {
            // The web service is queried on every visit. An empty FE is inserted at index 0 as a
            // no-selection choice, and ListaFEAnno is reloaded for SelezioneUtenteFE.
            ListaFE = new ObservableCollection<FE>();
            WSAttivazioniSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            ListaFE = new ObservableCollection<FE>(ws.GetFE(InfoGlobali.LicenzaUso));
            ListaFEAnno = new ObservableCollection<FEAnno>(ws.GetListaFEAnnoEI());
            if (ListaFE == null)
                ListaFE = new ObservableCollection<FE>();
            else
                ListaFE.Insert(0, new FE());
            InfoPage.CambiaPage<UCAziendeFE>(ListaUC, this);
        }

        /// <summary>
        /// Deletion is allowed only for a record that has been saved, meaning bridator Id is not 0.
        /// </summary>
        public bool CanCancellaParcellazione()
        {
            if (DatiParcellazione == null)
                return false;
            else
                return DatiParcellazione.Id != 0;
        }

        public void AggiornaParcellazione()
        {
            // Saves without leaving the page, unlike CancellaParcellazione, which calls Esci.
            provider.AggiornaParcellazione(DatiParcellazione);
        }

        public void CancellaParcellazione()
        {
            // Deletes by the record's Id, then leaves through Esci, which rebuilds the panel for
            // the page left on top.
            provider.CancellaParcellazione(DatiParcellazione.Id);
            Esci();
        }

        private void RichiamoDatiGeneraliPagina()
        {
            InfoPage.CambiaPage<UCAziendeDatiGenerali>(ListaUC, this);
        }

        private void RichiamoDatiContabili()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDC>(ListaUC, this);
            if (LStrutturaBilancio == null)
                LStrutturaBilancio = provider.GetStrutturaBilancio();
        }

        private void RichiamoDatiMagazzino()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDM>(ListaUC, this);
        }

        private void RichiamoDatiPaghe()
        {
            InfoPage.CambiaPage<UCAziendeDatiGeneraliDP>(ListaUC, this);
            if (LSediInail == null)
                LSediInail = provider.GetSediInail();
        }

        private void RichiamoCommesse()
        {
            InfoPage.VediPage<UCAziendeAppaltiCommesseVisualizza>(ListaUC, this);
            if (LProvince == null)
                LProvince = new ObservableCollection<Province>(GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince());
            if (LSituazione == null)
                LSituazione = GetLSituazione();
            if (LAttivitaFino2007 == null)
                LAttivitaFino2007 = GetLAttivitaFino2007();
            if (LAttivitaDa2007 == null)
                LAttivitaDa2007 = GetLAttivitaDa2007();
            if (LAziendeCantieri == null)
                CaricaDatiAziendeCantieri();
        }

        private void RichiamoInailDatiAnnuali()
        {
            InfoPage.VediPage<UCAziendeInailPosizioniAnnoVisualizza>(ListaUC, this);
        }

        private void RichiamoInailArtigiani()
        {
            InfoPage.VediPage<UCAziendeInailArtigianiVisualizza>(ListaUC, this);
        }

        private void RichiamoInailContributi()
        {
            // Contributions are allowed only on a position without a tariff item: a null or zero
            // VoceTariffa passes, and any other value stops with a message and no page change.
            if (!FunzioniNumeriche.IsNullOrZero(AziendaInailPosizioniCorrente.VoceTariffa))
            {
                MessageBox.Show("Inserire i dati relativi ai contributi associativi su posizioni senza voce di tariffa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            InfoPage.VediPage<UCAziendeInailContributiVisualizza>(ListaUC, this);
        }

        private void RichiamoAttivitaDatiAnnuali()
        {
            // The activity annual lookups come from local Get methods and are built once.
            InfoPage.VediPage<UCAziendeAttivitaAnnualiVisualizza>(ListaUC, this);
            if (LRegimeContabile == null)
                LRegimeContabile = GetLRegimeContabile();
            if (LPeriodicitaIva == null)
                LPeriodicitaIva = GetLPeriodicitaIva();
            if (LRegimeIva == null)
                LRegimeIva = GetLRegimeIVA();
            if (LRegimeAgrario == null)
                LRegimeAgrario = GetLRegimeAgrario();
            if (LTipoInvioTelematico == null)
                LTipoInvioTelematico = GetLTipoInvioTelematico();
            if (LModelloIvaAnnuale == null)
                LModelloIvaAnnuale = GetLModelloIvaAnnuale();
            if (LModelloRedditi == null)
                LModelloRedditi = GetLModelloRedditi();
            if (LIntraPeriodiAcquisti == null)
                LIntraPeriodiAcquisti = GetLIntraAcquisti();
            if (LIntraPeriodiVendite == null)
                LIntraPeriodiVendite = GetLIntraVendite();
            // LTipoPlafond is rebuilt on every visit, unlike the lists above, and its "Non
            // gestito" entry has an empty Codice.
            LTipoPlafond = new ObservableCollection<Tabelle>();
            LTipoPlafond.Add(new Tabelle()
                {Codice = "", Descrizione = "Non gestito"});
            LTipoPlafond.Add(new Tabelle()
                {Codice = "M", Descrizione = "Mensile"});
            LTipoPlafond.Add(new Tabelle()
                {Codice = "S", Descrizione = "Solare"});
        }

        private void RichiamoAttivitaContratti()
        {
            InfoPage.VediPage<UCAziendeAttivitaContrattiVisualizza>(ListaUC, this);
            // The contract list loads once and is not tied to a company, so it is kept when the
            // company changes.
            if (LContratti == null)
                LContratti = provider.GetContratti();
        }

        private void RichiamoAttivitaEnti()
        {
            InfoPage.VediPage<UCAziendeAttivitaEntiVisualizza>(ListaUC, this);
            if (LTipiEnti == null)
                LTipiEnti = provider.GetTipiEnti();
            // LAziendeEnti is reused if another method already filled it; StampaINL26 leaves it
            // filtered by entity type.
            if (LAziendeEnti == null)
                LAziendeEnti = provider.GetAziendeEnti(AziendaCorrente.Id);
        }

        private void RichiamoAttivitaRappLav()
        {
            // Reloading the pay-item structures can reset the activity's default structure, so bridator
            // value is saved first and put back afterwards.
            int? defIdStrutturaVoci = null;
            if (AziendaAttivitaCorrente != null)
                defIdStrutturaVoci = AziendaAttivitaCorrente.defIdStrutturaVoci;
            ListaStrutture = provider.GetStruttureVociPaga(AziendaAttivitaCorrente.Id);
            if (AziendaAttivitaCorrente != null)
                AziendaAttivitaCorrente.defIdStrutturaVoci = defIdStrutturaVoci;
            TipiIntegrazioni = provider.GetTipiIntegrazioni(AziendaAttivitaCorrente.Id);
            InfoPage.VediPage<UCAziendeAttivitaRappLav>(ListaUC, this);
        }

        private bool ExistsdUCPannello(string nomepannello)
        {
            return dctUCPannello.ContainsKey(nomepannello);
        }

        private bool ValoredUCPannello(string nomepannello)
        {
            // An unregistered panel name counts as false, which makes the calling save leave
            // through Esci.
            if (ExistsdUCPannello(nomepannello))
                return dctUCPannello[nomepannello];
            else
                return false;
        }

        internal void RiduzioneEdili()
        {
            RiduzioneEdileCorrente = new Aziende.Model.RiduzioneEdili();
            RiduzioneEdileCorrente.IdAzienda = AziendaCorrente.Id;
            RiduzioneEdileCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
            // Default periods depend on today's month. From September on, registration is the
            // current month of year Y and the range runs from month 1 to the previous month of Y,
            // so in October it is month 10 with months 1 to 9. Before September, registration is
            // month 12 of year Y-1 and the range covers months 1 to 12 of Y-1.
            if (DateTime.Today.Month >= 9)
            {
                RiduzioneEdileCorrente.MeseRegistrazione = DateTime.Today.Month;
                RiduzioneEdileCorrente.AnnoRegistrazione = DateTime.Today.Year;
                RiduzioneEdileCorrente.MeseInizio = 1;
                RiduzioneEdileCorrente.AnnoInizio = RiduzioneEdileCorrente.AnnoRegistrazione;
                RiduzioneEdileCorrente.MeseFine = RiduzioneEdileCorrente.MeseRegistrazione - 1;
                RiduzioneEdileCorrente.AnnoFine = RiduzioneEdileCorrente.AnnoRegistrazione;
            }
            else
            {
                RiduzioneEdileCorrente.MeseRegistrazione = 12;
                RiduzioneEdileCorrente.AnnoRegistrazione = DateTime.Today.Year - 1;
                RiduzioneEdileCorrente.MeseInizio = 1;
                RiduzioneEdileCorrente.MeseFine = 12;
                RiduzioneEdileCorrente.AnnoInizio = RiduzioneEdileCorrente.AnnoRegistrazione;
                RiduzioneEdileCorrente.AnnoFine = RiduzioneEdileCorrente.AnnoRegistrazione;
            }
            // Forza is copied from the entity's ForzaSemestrePrecedente. After WPFRiduzioneEdili
            // closes, a null RiduzioneEdileCorrente ends the method before any calculation.
            RiduzioneEdileCorrente.Forza = AziendaEnteCorrente.ForzaSemestrePrecedente;
            WPFRiduzioneEdili wpf = new WPFRiduzioneEdili(this);
            wpf.ShowDialog();
            if (RiduzioneEdileCorrente == null)
                return;
            var aziendeRiduzioniEdiliStampa = new ObservableCollection<RiduzioneEdiliStampa>();
            provider.RiduzioneEdili(RiduzioneEdileCorrente, aziendeRiduzioniEdiliStampa);
            // Integrations are reloaded before the print question, so the grid shows the
            // provider's current rows even when printing is declined.
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            if (aziendeRiduzioniEdiliStampa.Count() > 0)
            {
                aziendeRiduzioniEdiliStampa = new ObservableCollection<RiduzioneEdiliStampa>(aziendeRiduzioniEdiliStampa.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                // The report header is "Riepilogo quote " followed by "Azienda " and the company
                // name.
                List<ParametriReport> listaparametri = new List<ParametriReport>();
                var par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Riepilogo quote ";
                par.Valore = par.Valore + "Azienda " + AziendaCorrente.RagionprineVane;
                listaparametri.Add(par);
                ElsatixRepo repo = new ElsatixRepo("Aziende", aziendeRiduzioniEdiliStampa,
                    "AziendeRiduzioniEdiliStampa.rdlc", listaparametri);
                repo.ShowDialog();
            }
        }

        internal void CaricaCasseEdili()
        {
            CasseEdili = provider.CaricaCasseEdiliAzienda(AziendaCorrente.Id);
        }

        internal void ElencoAziende()
        {
            ListaAziendeStampa = provider.CaricaAziendeStampa();
            // Yes keeps the provider's order, No re-sorts by RagionprineVane, and Cancel prints
            // nothing; ListaAziendeStampa keeps the loaded list in every case.
            MessageBoxResult result = MessageBox.Show("Vuoi l'ordinamento per codice?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (result == MessageBoxResult.Cancel) return;
            if (result == MessageBoxResult.No)
                ListaAziendeStampa = new ObservableCollection<AziendeStampa>(ListaAziendeStampa.OrderBy(o => o.RagionprineVane));
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            var par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Elenco aziende";
            listaparametri.Add(par);
            ElsatixRepo repo = new ElsatixRepo("Aziende", ListaAziendeStampa, "AziendeElenco.rdlc", listaparametri);
            repo.ShowDialog();
        }

        /// <summary>
        /// Explicit values 1 to 5. CreaPannelloAziende switches on them and adds no button for any
        /// other value.
        /// </summary>
        public enum TipoPannello
        {
            Aziende = 1,
            DatiGenerali = 2,
            Appalti = 3,
            Inail = 4,
            Attivita = 5
        }

        internal void ArretratiFondoResiduale()
        {
            // The provider computes and returns the rows; integrations are reloaded before the
            // print question, as in RiduzioneEdili.
            ObservableCollection<ArretratiFondoResidualeStampa> Lista = provider.ArretratiFondoResidualeStampa(AziendaCorrente.Id, AziendaEnteCorrente.Id);
            IntegrazioniDM = provider.GetIntegrazioni(AziendaEnteCorrente.Id);
            if (Lista.Count() > 0)
            {
                Lista = new ObservableCollection<ArretratiFondoResidualeStampa>(Lista.OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Mese));
                if (MessageBox.Show("Vuoi la stampa delle quote calcolate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                List<ParametriReport> Param = new List<ParametriReport>();
                ParametriReport P1 = new ParametriReport();
                P1.Nome = "Intestazione";
                P1.Valore = "Riepilogo quote ";
                P1.Valore += "Azienda " + AziendaCorrente.RagionprineVane;
                Param.Add(P1);
                ElsatixRepo D = new ElsatixRepo("Aziende", Lista, "ArretratiFondoResidualeStampa.rdlc", Param);
                D.ShowDialog();
            }
        }

        internal void StampaINL26()
        {
            if (this.LTipiEnti == null)
                this.LTipiEnti = provider.GetTipiEnti();
            // The save dialog proposes a name built from the company code and RagionprineVane; an
            // empty result ends the method with nothing produced.
            ObservableCollection<Tabelle> DenomUrban = GestoreTabelle.GetTabelle("DENOMURBAN");
            string NomeFileINL26 = Libreria.Varie.SalvaFile("INL26 - Azienda " + AziendaCorrente.Codice.ToString() + " - " + AziendaCorrente.RagionprineVane, "PDF");
            if (string.IsNullOrEmpty(NomeFileINL26))
                return;
            Dictionary<string, string> Campi1 = new Dictionary<string, string>();
            Anagrafica AnagrafPrincipale = AziendaCorrente.Anagrafica;
            // Takes the office with the lowest Id whose Carica is 1, 2, 3, 7 or 13 and whose
            // appointment has no end date or ends today or later. "Pulsante 1" is False when one
            // is found and True otherwise, and in that case the company's own registry fills the
            // person fields.
            Aziendecarichprinevani AzCaricaSociale = provider.GetAziendeCS(this.AziendaCorrente.Id).OrderBy(x => x.Id)
                .FirstOrDefault(x => (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13) && (x.DataFineNomina == null || x.DataFineNomina >= DateTime.Today));
            if (AzCaricaSociale != null)
            {
                // The list entry is reloaded through the detail call so that bridator Anagrafica can be
                // read below.
                AzCaricaSociale = provider.GetAziendaCSDettaglio(AzCaricaSociale.Id);
                AnagrafPrincipale = AzCaricaSociale.Anagrafica;
                Campi1.Add("Pulsante 1", bool.FalseString);
            }
            else
                Campi1.Add("Pulsante 1", bool.TrueString);
            Campi1.Add("Nato 17", AnagrafPrincipale.RagionprineVane);
            Campi1.Add("Nato 18", AnagrafPrincipale.DescrizioneLuogoNascita);
            // DataNascita.Value requires the chosen registry to have a birth date set.
            Campi1.Add("Nato 19", AnagrafPrincipale.DataNascita.Value.ToShortDateString());
            Campi1.Add("Nato 23", AnagrafPrincipale.CodiceFiscale);
            Campi1.Add("Nato 20", AziendaCorrente.Anagrafica.RagionprineVane);
            // The municipality is looked up in ListaComuni by the company's ComuneLegale catastal
            // code; when none matches, both municipality fields stay out of the form.
            Comuni Comune = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
            if (Comune != null)
            {
                Campi1.Add("Nato 22", Comune.Descrizione);
                Campi1.Add("Nato 21", Comune.CodiceAuto);
            }
            Campi1.Add("Nato 27", AziendaCorrente.Anagrafica.CapLegale);
            string TipoIndirizzo = AziendaCorrente.Anagrafica.IndirizzoLegale;
            // When the address type is set, bridator table description is trimmed and put in front of
            // the street. For example, "VIA   " and "Roma" give "VIA Roma". An unknown type id
            // leaves the plain street.
            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.TipologiaIndirizzoLegale))
            {
                Tabelle IndirizzoUrban = DenomUrban.FirstOrDefault(z => z.Id == AziendaCorrente.Anagrafica.TipologiaIndirizzoLegale);
                if (IndirizzoUrban != null)
                    TipoIndirizzo = IndirizzoUrban.Descrizione.TrimEnd() + " " + TipoIndirizzo;
            }
            Campi1.Add("Nato 26", TipoIndirizzo);
            Campi1.Add("Nato 28", AziendaCorrente.Anagrafica.NumeroCivicoLegale);
            Campi1.Add("Nato 33", AziendaCorrente.Anagrafica.CodiceFiscale);
            Campi1.Add("Nato 29", AziendaCorrente.Anagrafica.IndirizzoEmail);
            Campi1.Add("Nato 30", AziendaCorrente.Anagrafica.NumeroTelefono1);
            Campi1.Add("Nato 31", AziendaCorrente.Anagrafica.NumeroCellulare);
            // Only entities of type 1215 whose Matricola has at least ten characters qualify. The
            // first three fill fields 34 to 36 with the first ten characters, so "12345678901"
            // becomes "1234567890", and any further entities are ignored.
            this.LAziendeEnti = new ObservableCollection<Aziendeenti>(provider.GetAziendeEnti(AziendaCorrente.Id).Where(x => x.TipoEnte == 1215 && x.Matricola != null && x.Matricola.Length >= 10));
            if (LAziendeEnti.Count() > 0)
                Campi1.Add("Nato 34", LAziendeEnti[0].Matricola.Substring(0, 10));
            if (LAziendeEnti.Count() > 1)
                Campi1.Add("Nato 35", LAziendeEnti[1].Matricola.Substring(0, 10));
            if (LAziendeEnti.Count() > 2)
                Campi1.Add("Nato 36", LAziendeEnti[2].Matricola.Substring(0, 10));

            // Optional numbers are added only when they have a value, so their fields stay empty
            // otherwise.
            if (AziendaCorrente.InailNumero.HasValue)
                Campi1.Add("Nato 37", AziendaCorrente.InailNumero.ToString());
            if (AziendaCorrente.InailControCodice.HasValue)
                Campi1.Add("Nato 38", AziendaCorrente.InailControCodice.ToString());
            // LAziendeEnti is overwritten here. Only the first entity of this type is used, and
            // bridator fields are filled only when it has a CassaEdile.
            this.LAziendeEnti = new ObservableCollection<Aziendeenti>(provider.GetAziendeEnti(AziendaCorrente.Id).Where(x => x.TipoEnte == 9336));
            if (LAziendeEnti.Count() > 0)
            {
                Aziendeenti AzEnte = LAziendeEnti.First();
                if (AzEnte.CassaEdile != null)
                {
                    Campi1.Add("Nato 39", AzEnte.CassaEdile.Descrizione);
                    Campi1.Add("Nato 40", AzEnte.Matricola);
                }
            }
            
            // The place and today's date are written twice, next to the "firma2" and "firma"
            // fields, both of which get the principal's name.
            Campi1.Add("Nato 54", AziendaCorrente.Anagrafica.DescrizioneComuneLegale);
            Campi1.Add("Nato 55", DateTime.Today.ToShortDateString());
            Campi1.Add("firma2", AnagrafPrincipale.RagionprineVane);
            Campi1.Add("Nato 45", AziendaCorrente.Anagrafica.DescrizioneComuneLegale);
            Campi1.Add("Nato 44", DateTime.Today.ToShortDateString());
            Campi1.Add("firma", AnagrafPrincipale.RagionprineVane);

            // ImpostaCampi writes the fields into the "INL26" template saved under the chosen
            // name, and the file is then opened.
            LibreriaPDF.Varie.ImpostaCampi("INL26", NomeFileINL26, Campi1);
            Libreria.Varie.ProcessStart(NomeFileINL26);
        }

        internal void RuoliStudio()
        {
            // The button panel is hidden while studio roles are edited.
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.CambiaPage<UCAziendeRuoliStudio>(ListaUC, this);
        }

        internal void CaricaRuoliStudio()
        {
            ListaRuoliStudio = GestoreTabelle.GetTabelle("ADEMPIMENTISTUDIO");
            LAziendeRuoliStudio = provider.CaricaRuoliStudio(AziendaCorrente.Id);
        }

        internal void NuovoRuoloStudio()
        {
            this.AziendaStudioCorrente = new Aziendestudio() { IdAziende = this.AziendaCorrente.Id };
        }

        internal void AggiornaRuoloStudio()
        {
            // A studio and a role code are both required. The duplicate test skips the record
            // itself by Id: with a saved row for studio 3, role "A" and Id 10, a new row for
            // studio 3 and "A" is refused, while saving row 10 again passes.
            if (AziendaStudioCorrente.IdStudio == 0 || string.IsNullOrEmpty(AziendaStudioCorrente.Utilizzo))
            {
                MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else if (LAziendeRuoliStudio.FirstOrDefault(x => x.IdStudio == AziendaStudioCorrente.IdStudio && x.Utilizzo == AziendaStudioCorrente.Utilizzo && x.Id != AziendaStudioCorrente.Id) != null)
            {
                MessageBox.Show("Dati già presenti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A new row is added to the list before saving so it appears at once. The descriptions
            // are filled afterwards from ListaRuoliStudio and LStudio, and First throws if either
            // lookup has no match.
            if (this.AziendaStudioCorrente.Id == 0)
                this.LAziendeRuoliStudio.Add(AziendaStudioCorrente);
            provider.AggiornaRuoloStudio(this.AziendaStudioCorrente);
            AziendaStudioCorrente.DescrizioneRuolo = this.ListaRuoliStudio.First(x => x.Codice == AziendaStudioCorrente.Utilizzo).Descrizione;
            Studio Studio = this.LStudio.First(x => x.Id == AziendaStudioCorrente.IdStudio);
            AziendaStudioCorrente.DescrizioneStudio = Studio.Id.ToString() + " " + Studio.RagionprineVane;
            this.swAbilitaRuolo = false;
            // A fresh empty record replaces the current one after each save, so the form is clear
            // for the next entry.
            this.AziendaStudioCorrente = new Aziendestudio();
        }

        internal void CancellaRuoloStudio()
        {
            if (MessageBox.Show("Confermi la cancellazione del ruolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Deletes by Id and removes the same object from the list, so the grid updates without
            // a reload.
            this.provider.CancellaRuoloStudio(AziendaStudioCorrente.Id);
            this.LAziendeRuoliStudio.Remove(AziendaStudioCorrente);
            this.swAbilitaRuolo = false;
            this.AziendaStudioCorrente = new Aziendestudio();
        }

        internal void AccorpaPosizione()
        {
            // The current position is left out of the candidates, so it can never be offered for
            // merging with itself.
            int idcorrente = AziendaInailPosizioniCorrente.Id;
            ListaPosizioniAccorpabili = new ObservableCollection<Aziendeinailposizioni>(provider.GetAziendeInailPosizioni(AziendaCorrente.Id).Where(x => x.Id != idcorrente));
            WPFAccorpaPosizioni WP = new WPFAccorpaPosizioni(this);
            WP.ShowDialog();

            // If the dialog closes with nothing marked, the method ends here; the confirmation
            // that follows defaults to Yes.
            if (ListaPosizioniAccorpabili.FirstOrDefault(x => x.Selezionato == true) == null)
                return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            // The wait cursor covers only the provider call.
            Mouse.OverrideCursor = Cursors.Wait;
            // Only the marked rows are passed to AccorpaPosizioni, together with the Id of the
            // current position.
            provider.AccorpaPosizioni(idcorrente, new ObservableCollection<Aziendeinailposizioni>(ListaPosizioniAccorpabili.Where(x => x.Selezionato == true)));
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
            // Positions are reloaded and the current one is chosen again by its saved Id, because
            // the old object belongs to the list that was replaced.
            CaricaDatiAziendeInailPosizioni();
            AziendaInailPosizioniCorrente = LAziendeInailPosizioni.FirstOrDefault(x => x.Id == idcorrente);
        }

        internal void GestioneAllegati()
        {
            // An office that was never saved has no Id to attach documents to, so the method ends
            // silently; the question that follows defaults to No.
            if (AziendaCorrenteCS.Id == 0)
                return;
            var Scelta = MessageBox.Show("Allegati all'anagrafica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
            if (Scelta == MessageBoxResult.Cancel)
                return;
            var D = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            // "No" opens the documents of the office record with prefix "CS". "Yes" opens those of
            // bridator registry record with prefix "AN".
            if (Scelta == MessageBoxResult.No)
            {
                D.Id = AziendaCorrenteCS.Id;
                D.Prefisso = "CS";
            }
            else
            {
                D.Id = AziendaCorrenteCS.Anagrafica.Id;
                D.Prefisso = "AN";
            }
            GestioneAnagrafica.WPFGestioneDocumenti Documenti = new GestioneAnagrafica.WPFGestioneDocumenti(D);
            Documenti.ShowDialog();
        }

        internal void DatiDocumenti()
        {
            // The dialog receives this view model and is centred on its owner.
            WPFDatiDocumento WP = new WPFDatiDocumento(this);
            WP.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            WP.ShowDialog();
            // The company is saved after the dialog closes, whatever result it returns, through
            // the same path as the save command, including the code check for a new company.
            AggiornaAziende();
        }
    }
}
