using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : ZENRELORModel
    {
        private HACCPProvider provider;
        public PannelloBottoni Pannello { get; set; }
        public Aziende AziendaCorrente { get; set; }
        public Stack<UserControl> ListaUC;
        public UCHACCPCelle UCHC;
        public UCHACCPTemperature UCHT;
        public UCHACCPProduzione UCHP;
        public UCHACCPScadenze UCHS;
        public UCHACCPScadenzeAttrezzature UCHSA;
        public UCHACCPManutenzioni UCHMA;
        public UCHACCPLavoriPulizia UCHLP;
        public UCHACCPCellePeriodoUtilizzo UCHPU;
        public UCHACCPSanificazioni UCHSAN;
        private ObservableCollection<Tabelle> listacolori;
        private Visibility swperiodo;
        private ObservableCollection<Deposito> listadepositi;
        private ObservableCollection<Deposito> listadepositicelle;
        private Deposito cellacorrente;
        private bool swcella;
        private ObservableCollection<Deposito> listadepositoutilizzo;
        private ObservableCollection<TemperatureMancanti> listatemperaturemancanti;
        private ObservableCollection<Depositoperiodoutilizzo> listaperiodiutilizzo;
        private Depositoperiodoutilizzo periodoutilizzo;
        private bool swutilizzo;
        private ObservableCollection<Deposito> listaraggruppamenti;
        private int idraggruppamento;
        private ObservableCollection<Deposito> listadeposititemperature;
        private int mesecorrente;
        private int annocorrente;
        private DateTime dataoraria;
        private ObservableCollection<Depositotemperature> listadepositotemperature;
        private int idtecnico;
        private DateTime dataproduzione;
        private ControlloRicercaArticoli cra;
        private decimal quantitaproduzione;
        private int numerocolli;
        private DateTime datascadenzaproduzione;
        private int? iddocumentomagazzinoproduzione;
        private int? iddepositoproduzione;
        private ObservableCollection<ArticoliFabbisognoDB> listafabbisogno;
        private string nomestampanteproduzione;
        private int copieschedaproduzione;
        private DateTime dataodierna;
        private ObservableCollection<Scadenze> elencoscadenze;
        private Scadenze scadenzacorrente;
        private bool swscadenza;
        private ControlloRicercaArticoli crascadenzafiltro;
        private bool swscadenzechiuse;
        private bool swscadenzescadute;
        private bool swmanutenzione;
        private Articoliscadenze articoloscadenza;
        private ControlloRicercaArticoli crascadenza;
        private bool swscadenzaarticolo;
        private Articolimanutenzioni manutenzionearticolo;
        private ControlloRicercaArticoli cramanutenzione;
        private bool swlavoropulizia;
        private LavoriPulizia lavoropulizia;
        private Depositopulizie depositopulizia;

        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }

        public System.Windows.Visibility swPeriodo
        {
            get { return swperiodo; }
            set { swperiodo = value; OnPropertyChanged("swPeriodo"); }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        public ObservableCollection<Deposito> ListaDepositi
        {
            get { return listadepositi; }
            set { listadepositi = value; OnPropertyChanged("ListaDepositi"); }
        }

        public ObservableCollection<Deposito> ListaDepositiCelle
        {
            get { return listadepositicelle; }
            set { listadepositicelle = value; OnPropertyChanged("ListaDepositiCelle"); }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        public ObservableCollection<string> ListaStampanti { get; set; }

        

        public Deposito CellaCorrente
        {
            get { return cellacorrente; }
            set { cellacorrente = value; OnPropertyChanged("CellaCorrente"); }
        }

        public bool swCella
        {
            get { return swcella; }
            set { swcella = value; OnPropertyChanged("swCella"); }
        }

        public ObservableCollection<Deposito> ListaDepositoUtilizzo
        {
            get { return listadepositoutilizzo; }
            set { listadepositoutilizzo = value; OnPropertyChanged("ListaDepositoUtilizzo"); }
        }

        public ObservableCollection<TemperatureMancanti> ListaTemperatureMancanti
        {
            get { return listatemperaturemancanti; }
            set { listatemperaturemancanti = value; OnPropertyChanged("ListaTemperatureMancanti"); }
        }

        public ObservableCollection<Depositoperiodoutilizzo> ListaPeriodiUtilizzo
        {
            get { return listaperiodiutilizzo; }
            set { listaperiodiutilizzo = value; OnPropertyChanged("ListaPeriodiUtilizzo"); }
        }

        public Depositoperiodoutilizzo PeriodoUtilizzo
        {
            get { return periodoutilizzo; }
            set { periodoutilizzo = value; OnPropertyChanged("PeriodoUtilizzo"); }
        }

        public bool swUtilizzo
        {
            get { return swutilizzo; }
            set { swutilizzo = value; OnPropertyChanged("swUtilizzo"); }
        }

        public ObservableCollection<Tabelle> ListaTemperature { get; set; }

        public ObservableCollection<Deposito> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set { listaraggruppamenti = value; OnPropertyChanged("ListaRaggruppamenti"); }
        }

        public int IdRaggruppamento
        {
            get { return idraggruppamento; }
            set { idraggruppamento = value; OnPropertyChanged("IdRaggruppamento"); }
        }

        public ObservableCollection<Deposito> ListaDepositiTemperature
        {
            get { return listadeposititemperature; }
            set { listadeposititemperature = value; OnPropertyChanged("ListaDepositiTemperature"); }
        }

        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
        }

        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        public DateTime DataOraria
        {
            get { return dataoraria; }
            set { dataoraria = value; OnPropertyChanged("DataOraria"); }
        }

        public ObservableCollection<Depositotemperature> ListaDepositoTemperature
        {
            get { return listadepositotemperature; }
            set { listadepositotemperature = value; OnPropertyChanged("ListaDepositoTemperature"); }
        }

        public ObservableCollection<Tecnici> ListaTecnici { get; set; }

        public int IdTecnico
        {
            get { return idtecnico; }
            set { idtecnico = value; OnPropertyChanged("IdTecnico"); }
        }

        public DateTime DataTemperatura { get; set; }

        #region Produzione ----------------------------------------
        public DateTime DataProduzione
        {
            get { return dataproduzione; }
            set { dataproduzione = value; OnPropertyChanged("DataProduzione"); }
        }

        public LibreriaMagazzino.Model.ControlloRicercaArticoli Cra
        {
            get { return cra; }
            set { cra = value; OnPropertyChanged("Cra"); }
        }

        public decimal QuantitaProduzione
        {
            get { return quantitaproduzione; }
            set { quantitaproduzione = value; OnPropertyChanged("QuantitaProduzione"); }
        }

        public int NumeroColli
        {
            get { return numerocolli; }
            set { numerocolli = value; OnPropertyChanged("NumeroColli"); }
        }

        public DateTime DataScadenzaProduzione
        {
            get { return datascadenzaproduzione; }
            set { datascadenzaproduzione = value; OnPropertyChanged("DataScadenzaProduzione"); }
        }

        public int? IdDocumentoMagazzinoProduzione
        {
            get { return iddocumentomagazzinoproduzione; }
            set { iddocumentomagazzinoproduzione = value; OnPropertyChanged("IdDocumentoMagazzinoProduzione"); }
        }

        public int? IdDepositoProduzione
        {
            get { return iddepositoproduzione; }
            set { iddepositoproduzione = value; OnPropertyChanged("IdDepositoProduzione"); }
        }

        public ObservableCollection<ArticoliFabbisognoDB> ListaFabbisogno
        {
            get { return listafabbisogno; }
            set { listafabbisogno = value; OnPropertyChanged("ListaFabbisogno"); }
        }

        public string NomeStampanteProduzione
        {
            get { return nomestampanteproduzione; }
            set { nomestampanteproduzione = value; OnPropertyChanged("NomeStampanteProduzione"); }
        }

        public int CopieSchedaProduzione
        {
            get { return copieschedaproduzione; }
            set { copieschedaproduzione = value; OnPropertyChanged("CopieSchedaProduzione"); }
        }

        private bool swristampaproduzione;

        public bool swRistampaProduzione
        {
            get { return swristampaproduzione; }
            set { swristampaproduzione = value; OnPropertyChanged("swRistampaProduzione"); }
        }

        private bool swcreaproduzione;

        public bool swCreaProduzione
        {
            get { return swcreaproduzione; }
            set { swcreaproduzione = value; OnPropertyChanged("swCreaProduzione"); }
        }

        private bool swxlsproduzione;

        public bool swXlsProduzione
        {
            get { return swxlsproduzione; }
            set { swxlsproduzione = value; OnPropertyChanged("swXlsProduzione"); }
        }

        public ObservableCollection<string> RighiStampaProduzione { get; set; }

        public System.Drawing.Font printFont { get; set; }

        public int IdMovimentoProduzione { get; set; }
        #endregion

        #region Scadenze ------------------------------------------
        public DateTime DataOdierna
        {
            get { return dataodierna; }
            set { dataodierna = value; OnPropertyChanged("DataOdierna"); }
        }

        public ObservableCollection<Scadenze> ElencoScadenze
        {
            get { return elencoscadenze; }
            set { elencoscadenze = value; OnPropertyChanged("ElencoScadenze"); }
        }

        public Scadenze ScadenzaCorrente
        {
            get { return scadenzacorrente; }
            set { scadenzacorrente = value; OnPropertyChanged("ScadenzaCorrente"); }
        }

        public bool swScadenza
        {
            get { return swscadenza; }
            set { swscadenza = value; OnPropertyChanged("swScadenza"); }
        }

        private int? iddocumentomagazzinoscadenze;

        public int? IdDocumentoMagazzinoScadenze
        {
            get { return iddocumentomagazzinoscadenze; }
            set { iddocumentomagazzinoscadenze = value; OnPropertyChanged("IdDocumentoMagazzinoScadenze"); }
        }

        private int? iddepositoabbattimento;

        public int? IdDepositoAbbattimento
        {
            get { return iddepositoabbattimento; }
            set { iddepositoabbattimento = value; OnPropertyChanged("IdDepositoAbbattimento"); }
        }

        private string lottoabbattimento;

        public string LottoAbbattimento
        {
            get { return lottoabbattimento; }
            set { lottoabbattimento = value; OnPropertyChanged("LottoAbbattimento"); }
        }

        private ObservableCollection<string> listalotti;

        public ObservableCollection<string> ListaLotti
        {
            get { return listalotti; }
            set { listalotti = value; OnPropertyChanged("ListaLotti"); }
        }

        private MovimentoArticolo movimentoarticolo;

        public MovimentoArticolo MovimentoArticolo
        {
            get { return movimentoarticolo; }
            set { movimentoarticolo = value; OnPropertyChanged("MovimentoArticolo"); }
        }

        private bool swmovimento;

        public bool swMovimento
        {
            get { return swmovimento; }
            set { swmovimento = value; OnPropertyChanged("swMovimento"); }
        }

        private ObservableCollection<ElencoAbbattimento> listaabbattimento;

        public ObservableCollection<ElencoAbbattimento> ListaAbbattimento
        {
            get { return listaabbattimento; }
            set { listaabbattimento = value; OnPropertyChanged("ListaAbbattimento"); }
        }

        public ControlloRicercaArticoli CraScadenzaFiltro
        {
            get { return crascadenzafiltro; }
            set { crascadenzafiltro = value; OnPropertyChanged("CraScadenzaFiltro"); }
        }

        public bool swScadenzeChiuse
        {
            get { return swscadenzechiuse; }
            set { swscadenzechiuse = value; OnPropertyChanged("swScadenzeChiuse"); }
        }

        public bool swScadenzeScadute
        {
            get { return swscadenzescadute; }
            set { swscadenzescadute = value; OnPropertyChanged("swScadenzeScadute"); }
        }

        private DateTime? datainizioscadenze;
        public DateTime? DataInizioScadenze
        {
            get { return datainizioscadenze; }
            set { datainizioscadenze = value; OnPropertyChanged("DataInizioScadenze"); }
        }

        private DateTime? datafinescadenze;
        public DateTime? DataFineScadenze
        {
            get { return datafinescadenze; }
            set { datafinescadenze = value; OnPropertyChanged("DataFineScadenze"); }
        }
        #endregion

        #region Manutenzioni --------------------------------------
        private ObservableCollection<TipiInterventi> elencointerventi;

        public ObservableCollection<TipiInterventi> ElencoInterventi
        {
            get { return elencointerventi; }
            set { elencointerventi = value; OnPropertyChanged("ElencoInterventi"); }
        }

        private ObservableCollection<Articoliscadenze> listaarticoliscadenze;

        public ObservableCollection<Articoliscadenze> ListaArticoliScadenze
        {
            get { return listaarticoliscadenze; }
            set { listaarticoliscadenze = value; OnPropertyChanged("ListaArticoliScadenze"); }
        }

        
        public bool swManutenzione
        {
            get { return swmanutenzione; }
            set { swmanutenzione = value; OnPropertyChanged("swManutenzione"); }
        }

        public Articoliscadenze ArticoloScadenza
        {
            get { return articoloscadenza; }
            set { articoloscadenza = value; OnPropertyChanged("ArticoloScadenza"); }
        }

        public ControlloRicercaArticoli CraScadenza
        {
            get { return crascadenza; }
            set { crascadenza = value; OnPropertyChanged("CraScadenza"); }
        }

        public bool swScadenzaArticolo
        {
            get { return swscadenzaarticolo; }
            set { swscadenzaarticolo = value; OnPropertyChanged("swScadenzaArticolo"); }
        }

        public Articolimanutenzioni ManutenzioneArticolo
        {
            get { return manutenzionearticolo; }
            set { manutenzionearticolo = value; OnPropertyChanged("ManutenzioneArticolo"); }
        }

        public ObservableCollection<Documentiallegati> ListaAllegati
        {
            get { return listaallegati; }
            set { listaallegati = value; OnPropertyChanged("ListaAllegati"); }
        }

        private ObservableCollection<Documentiallegati> listaallegati;

        private DateTime? dataprimascadenza;
        public DateTime? DataPrimaScadenza
        {
            get { return dataprimascadenza; }
            set { dataprimascadenza = value; OnPropertyChanged("DataPrimaScadenza"); }
        }

        private DateTime? dataultimascadenza;
        public DateTime? DataUltimaScadenza
        {
            get { return dataultimascadenza; }
            set { dataultimascadenza = value; OnPropertyChanged("DataUltimaScadenza"); }
        }

        private int? giorniricorrenti;
        public int? GiorniRicorrenti
        {
            get { return giorniricorrenti; }
            set { giorniricorrenti = value; OnPropertyChanged("GiorniRicorrenti"); }
        }

        private int? idtipointervento;
        public int? IdTipoIntervento
        {
            get { return idtipointervento; }
            set { idtipointervento = value; OnPropertyChanged("IdTipoIntervento"); }
        }

        public ControlloRicercaArticoli CraManutenzione
        {
            get { return cramanutenzione; }
            set { cramanutenzione = value; OnPropertyChanged("CraManutenzione"); }
        }

        private ObservableCollection<Articolimanutenzioni> elencomanutenzioni;

        public ObservableCollection<Articolimanutenzioni> ElencoManutenzioni
        {
            get { return elencomanutenzioni; }
            set { elencomanutenzioni = value; OnPropertyChanged("ElencoManutenzioni"); }
        }

        #endregion

        #region Sanificazioni ------------------------
        public bool swLavoroPulizia
        {
            get { return swlavoropulizia; }
            set { swlavoropulizia = value; OnPropertyChanged("swLavoroPulizia"); }
        }

        public LavoriPulizia LavoroPulizia
        {
            get { return lavoropulizia; }
            set { lavoropulizia = value; OnPropertyChanged("LavoroPulizia"); }
        }
        #endregion

        #region Pulizia --------------------------------------------
        private ObservableCollection<LavoriPulizia> lavoripulizia;

        public ObservableCollection<LavoriPulizia> LavoriPulizia
        {
            get { return lavoripulizia; }
            set { lavoripulizia = value; OnPropertyChanged("LavoriPulizia"); }
        }

        private ObservableCollection<Depositopulizie> listadepositopulizia;
        public ObservableCollection<Depositopulizie> ListaDepositoPulizia
        {
            get { return listadepositopulizia; }
            set { listadepositopulizia = value; OnPropertyChanged("ListaDepositoPulizia"); }
        }

        public Depositopulizie DepositoPulizia
        {
            get { return depositopulizia; }
            set { depositopulizia = value; OnPropertyChanged("DepositoPulizia"); }
        }

        private ObservableCollection<Deposito> listadepositipulizia;

        public ObservableCollection<Deposito> ListaDepositiPulizia
        {
            get { return listadepositipulizia; }
            set { listadepositipulizia = value; OnPropertyChanged("ListaDepositiPulizia"); }
        }

        private bool swdepositopulizie;

        public bool swDepositoPulizie
        {
            get { return swdepositopulizie; }
            set { swdepositopulizie = value; OnPropertyChanged("swDepositoPulizie"); }
        }

        #endregion

        #region Non conformità -------------------------------

        private DateTime? ncdatascadenza;
        public DateTime? NCDataScadenza
        {
            get { return ncdatascadenza; }
            set { ncdatascadenza = value; OnPropertyChanged("NCDataScadenza"); }
        }

        private string nclotto;
        public string NCLotto
        {
            get { return nclotto; }
            set { nclotto = value; OnPropertyChanged("NCLotto"); }
        }

        private string ncmatricola;
        public string NCMatricola
        {
            get { return ncmatricola; }
            set { ncmatricola = value; OnPropertyChanged("NCMatricola"); }
        }

        private bool swncintestazioneazienda;



        public bool swNCIntestazioneAzienda
        {
            get { return swncintestazioneazienda; }
            set { swncintestazioneazienda = value; OnPropertyChanged("swNCIntestazioneAzienda"); }
        }

        private DateTime ncdatastampa;

        public DateTime NCDataStampa
        {
            get { return ncdatastampa; }
            set { ncdatastampa = value; OnPropertyChanged("NCDataStampa"); }
        }

        private int? ncidtecnicofirma;

        public int? NCIdTecnicoFirma
        {
            get { return ncidtecnicofirma; }
            set { ncidtecnicofirma = value; OnPropertyChanged("NCIdTecnicoFirma"); }
        }

        private string ncannotazione;

        public string NCAnnotazione
        {
            get { return ncannotazione; }
            set { ncannotazione = value; OnPropertyChanged("NCAnnotazione"); }
        }

        private ListaMovimenti ncdatilotto;

        public ListaMovimenti NCDatiLotto
        {
            get { return ncdatilotto; }
            set { ncdatilotto = value; OnPropertyChanged("NCDatiLotto"); }
        }



        #endregion

        #region Ritiro merci non a norma
        private ObservableCollection<StampaRitiro> listaritiro;

        public ObservableCollection<StampaRitiro> ListaRitiro
        {
            get { return listaritiro; }
            set { listaritiro = value; OnPropertyChanged("ListaRitiro"); }
        }

        #endregion


        #region Depositi Sanificazione
        private ObservableCollection<Depositosanificazioni> listadepositisanificazione;

        public ObservableCollection<Depositosanificazioni> ListaDepositiSanificazione
        {
            get { return listadepositisanificazione; }
            set { listadepositisanificazione = value; OnPropertyChanged("ListaDepositiSanificazione"); }
        }
        #endregion

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set { listacolori = value; OnPropertyChanged("ListaColori"); }
        }

        #region Costruttore ---------------------------------
        public HACCPVVM(HACCPProvider provider)
        {
            this.provider = provider;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaDepositi = provider.LeggiDepositi();
            ListaDepositiCelle = new ObservableCollection<Deposito>(ListaDepositi);
            ListaDepositiCelle.Insert(0, new Deposito() { Id = 0, Descrizione = "" });
            this.ListaColori = this.provider.GetCaricaColoriZENRELOR();
            ListaTecnici = provider.LeggiTecnici();
            ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ElencoInterventi = provider.LeggiInterventi();
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            this.ListaTemperature = new ObservableCollection<Tabelle>();
            this.ListaTemperature.Add(new Tabelle() { Codice = null, Descrizione = "" });
            this.ListaTemperature.Add(new Tabelle() { Codice = "G", Descrizione = "Giornaliera" });
            this.ListaTemperature.Add(new Tabelle() { Codice = "O", Descrizione = "Orario" });
            Cra = new ControlloRicercaArticoli();
            CraScadenza = new ControlloRicercaArticoli();
        }
        #endregion

        #region Anagrafica Depositi ----------------------
        public void ModificaCella(Deposito cella)
        {
            if (cella == null)
                return;

            CellaCorrente = ListaDepositi.FirstOrDefault(x => x.Id == cella.Id);
            if (CellaCorrente == null)
                return;

            this.swCella = true;
            UCHC.cmbDeposito.Focus();
        }
        public void AggiornaCella()
        {
            if (!swCella)
                return;

            if (CellaCorrente.IdDeposito == 0)
                CellaCorrente.IdDeposito = null;
            provider.AggiornaCella(CellaCorrente);
            this.swCella = false;
            CellaCorrente = new Deposito();
            ListaDepositi = provider.LeggiDepositi();
        }
        #endregion

        #region Uilizzo Celle -------------------------------
        internal void ImpostaDepositoUtilizzo()
        {
            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>();
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.CellaCorrente = new Deposito();
            this.swUtilizzo = false;

           

            if(UCHPU != null)
            {
                UCHPU.btnNuovoPeriodo.IsEnabled = false;
                UCHPU.btnAggiornaPeriodo.IsEnabled = false;
                UCHPU.btnCancellaPeriodo.IsEnabled = false;
            }
        }
        internal void ModificaCellaUtilizzo(Deposito cella)
        {
            if (cella == null)
                return;

            this.CellaCorrente = ListaDepositi.FirstOrDefault(x => x.Id == cella.Id);
            if (this.CellaCorrente == null)
                return;

            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x => x.IdDeposito == this.CellaCorrente.Id));
            UCHPU.btnNuovoPeriodo.IsEnabled = true;
        }
        internal void NuovoPeriodoUtilizzo()
        {
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.PeriodoUtilizzo.IdDeposito = this.CellaCorrente.Id;
            this.swUtilizzo = true;
            UCHPU.btnAggiornaPeriodo.IsEnabled = true;
            UCHPU.txtDataInizio.Focus();
        }
        internal void AggiornaPeriodoUtilizzo()
        {
            provider.AggiornaPeriodoUtilizzo(this.PeriodoUtilizzo);
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.swUtilizzo = false;
            UCHPU.btnAggiornaPeriodo.IsEnabled = false;
            UCHPU.btnCancellaPeriodo.IsEnabled = false;
            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x => x.IdDeposito == this.CellaCorrente.Id));
        }
        #endregion
    }
}
