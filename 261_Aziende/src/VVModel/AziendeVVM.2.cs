using Aziende.Model;
using Aziende.Properties;
using Controlli;
using Controlli.Command;
using Controlli.Telematici.Model;
using Controlli.Telematici.Service;
using Controlli.VVModel;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Security.Cryptography;
using System.Windows;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        #region Liste

        public ObservableCollection<Tabelle> LTipoSoggetto
        {
            get { return ltiposoggetto; }
            // Each setter raises PropertyChanged with a literal name. The string must match the
            // property name exactly, or bound controls keep showing the old collection. Replacing
            // the collection notifies the screen; adding items to it is reported by the
            // ObservableCollection itself.
            set { ltiposoggetto = value; OnPropertyChanged("LTipoSoggetto"); }
        }

        public ObservableCollection<Tabelle> LTipiIndirizzi
        {
            get { return ltipiindirizzi; }
            set { ltipiindirizzi = value; OnPropertyChanged("LTipiIndirizzi"); }
        }

        /// <summary>
        /// These auto-properties raise no change notification. A binding only picks up a value set
        /// before the screen reads it, and later replacements stay unseen.
        /// </summary>
        public ObservableCollection<Comuni> ListaComuni { get; set; }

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
            // Replacing the current company only notifies this property. The lists of officers,
            // annual data, accounts and the rest are separate properties and are not refreshed by
            // this setter.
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


        public ObservableCollection<Model.Aziendecarichprinevani> LAziendeCS
        {
            get { return laziendecs; }
            set { laziendecs = value; OnPropertyChanged("LAziendeCS"); }
        }

        private string descrizfiltrocs { get; set; }

        public string DescrizFiltroCS
        {
            get { return descrizfiltrocs; }
            // The field is written before the predicate is assigned so that
            // LAziendeCSViewFiltroDescrizione reads the new text. Assigning Filter, even with the
            // same method, makes a WPF collection view refresh, which re-filters the list on every
            // keystroke. Setting null or an empty string still re-filters.
            set { descrizfiltrocs = value; LAziendeCSView.Filter = LAziendeCSViewFiltroDescrizione; OnPropertyChanged("DescrizFiltroCS"); }
        }
        // Azienda Corrente - Dati Annuali

        public Model.Aziendedatiannuali AziendaCorrenteDA
        {
            get { return aziendadacorrente; }
            // The current annual-data record does not have to belong to LAziendeDA. Nothing here
            // keeps the two in step.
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
            // The current account is not checked against LAziendeCC.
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
            // Changing the current contract does not reload LAziendeAppaltiCommesse. The
            // commission list is set separately.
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
            // Replacing the current site does not reset FiltroSedi. The view keeps filtering with
            // the last text.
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
            // The same order applies here: store the text first, then assign the predicate so the
            // view refreshes against the new value of filtrosedi.
            set { filtrosedi = value; LAziendeSediView.Filter = LAziendeSediViewFiltroDescrizione; OnPropertyChanged("FiltroSedi"); }
        }


        // Azienda Corrente - Attività

        public Aziendeattivita AziendaAttivitaCorrente
        {
            get { return aziendaattivitacorrente; }
            // The current activity is independent of the activity annual data, contracts and
            // authorities below. Those lists and their current items are set separately.
            set { aziendaattivitacorrente = value; OnPropertyChanged("AziendaAttivitaCorrente"); }
        }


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
            // Same as the other filters: filtroattivita must be set before Filter is assigned,
            // because the refresh caused by the assignment runs
            // LAziendeAttivitaViewFiltroDescrizione at once.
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
            // This is an annual record of the current activity. The setter does not check which
            // activity it belongs to.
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
            // The two commands below act on DatiParcellazione. They are exposed with private
            // setters, so only this class assigns them.
            set { datiparcellazione = value; OnPropertyChanged("DatiParcellazione"); }
        }

        public DelegateCommand AggiornaParcellazioneCommand { get; private set; }

        public DelegateCommand CancellaParcellazioneCommand { get; private set; }

        // Anagrafica 770
        public DelegateCommand Aggiorna770Command { get; private set; }

        public DelegateCommand Cancella770Command { get; private set; }

        public Anagraficadati770 Dati770
        {
            get { return dati770; }
            // Replacing this object notifies the screen once. Changes to bridator own fields are
            // notified only if that type raises them itself.
            set { dati770 = value; OnPropertyChanged("Dati770"); }
        }


        /// <summary>
        /// These lookup lists have no change notification, so they must be filled before the screen
        /// binds to them.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTributi { get; set; }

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
        /// Subscribers are notified through this event. Handlers receive plain EventArgs-style
        /// arguments, so any data has to be read from this view-model.
        /// </summary>
        public event EventHandler CambiaAnagraficaAziendaEvent;

        #endregion

        #region Variabili di verifica Stampe

        public ObservableCollection<AziendeStampa> ListaAziendeStampa
        {
            get { return listaaziendestampa; }
            // This holds the print-check list for companies. It notifies the screen like the other
            // collection properties.
            set { listaaziendestampa = value; OnPropertyChanged("ListaAziendeStampa"); }
        }


        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }
        #endregion

        #region Liste

        /// <summary>
        /// This is a plain List with no notification. Adding or replacing items after binding is
        /// not shown on screen.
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
            // The property name starts with a lowercase "sw", and the string passed to
            // OnPropertyChanged keeps that exact casing. Bindings must use the same spelling.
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
            // The name is case-sensitive in bindings, as with the flag above. It is notified on
            // every set, even when the value does not change.
            set { swabilitaruolo = value; OnPropertyChanged("swAbilitaRuolo"); }
        }
        #endregion

        #region Proprietà Aziende Inail Posizioni Accorpabili

        public ObservableCollection<Aziendeinailposizioni> ListaPosizioniAccorpabili
        {
            get { return listaposizioniaccorpabili; }
            // This list is a subset of positions of type Aziendeinailposizioni. It is a separate
            // collection from LAziendeInailPosizioni, so changing one does not change the other.
            set { listaposizioniaccorpabili = value; OnPropertyChanged("ListaPosizioniAccorpabili"); }
        }

        #endregion

        #region Proprietà FE
        public ObservableCollection<LibreriaWS.WSAttivazioni.FE> ListaFE
        {
            get { return listafe; }
            // These types come from the activation web-service proxy. Replacing the list notifies
            // the screen; the current FE and FEAnno items are set separately.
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
            set { fe = value; OnPropertyChanged("FE"); }
        }

        public LibreriaWS.WSAttivazioni.FEAnno FEAnno
        {
            get { return feanno; }
            set { feanno = value; OnPropertyChanged("FEAnno"); }
        }

        /// <summary>
        /// No notification is raised, so the list must be assigned before the screen reads it.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }
        #endregion
    }
}
