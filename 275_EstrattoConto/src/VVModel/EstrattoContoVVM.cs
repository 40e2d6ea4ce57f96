/*
 * Backs the account statement pages for one company. It loads the lookup lists: causals, account
 * plan, customers and suppliers, contracts, sites and cost centres. For one chosen general account
 * or customer/supplier it builds the on-screen movement list with period and year totals, and for
 * a range of codes it builds print rows plus per-account totals for a report or an Excel sheet.
 * The filters, Esercizio, DataInizio/DataFine and TipoConto are shared state read by every
 * calculation, and setting Esercizio resets the two dates. Printing runs CalcoloEstrattoConto on a
 * BackgroundWorker, which fills ListaStampa and ListaSchede through CaricaMovimenti before a
 * completion handler shows the report or writes the sheet.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Linq;
using System.Collections.ObjectModel;
using EstrattoConto.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using Main;
using EstrattoConto.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita;
using LibreriaContabilita.PianoConti;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using FatturazioneElettronica.VVModel;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica;

namespace EstrattoConto.VVModel
{
    /// <summary>
    /// Every bound setter raises PropertyChanged so the views refresh. The same instance is handed
    /// to each child control it creates, so all of those views read and write these properties.
    /// </summary>
    public class EstrattoContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack passed to InfoPage.VediPage and InfoPage.EsciPage. The print page and the
        /// stock movement page are pushed on it, and Esci or ChiudiPaginaMovimenti pop it. The
        /// constructor never assigns it, so it is set from outside.
        /// </summary>
        public Stack<UserControl> ListaUC;

        //Provider
        private EstrattoContoProvider provider;
        /// <summary>
        /// Main statement control. While it is null, VisualizzaUC changes nothing, and that
        /// includes the constructor's own call. The methods that work on its grids (CtrTipoConto,
        /// UCDocumento, ChiudiDocumento, LeggiXml) expect it to be set.
        /// </summary>
        public UCEstrattoConto UCEC;
        /// <summary>
        /// Child controls created on demand and placed in UCEC's grids: the list with or without
        /// description, the print page, the customer/supplier chooser (UCECCF), the general account
        /// chooser (UCECSO) and the XML viewer (UCECX) used by LeggiXml.
        /// </summary>
        public UCEstrattoContoNoDescrizione UCECND;
        public UCEstrattoContoDescrizione UCECD;
        public UCEstrattoContoStampa UCECS;
        public UCEstrattoContoClifor UCECCF;
        public UCEstrattoContoSottoconto UCECSO;
        public UCEstrattoContoXML UCECX;

        /// <summary>
        /// Toolbar commands, each paired in the constructor with an enabling check.
        /// StampaExcelCommand reuses the check of StampaDirettaCommand.
        /// </summary>
        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand RicercaImportoCommand { get; private set; }
        public DelegateCommand StampaDirettaCommand { get; private set; }
        public DelegateCommand StampaExcelCommand { get; private set; }
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Accounting year. Zero means not yet chosen; SceltaAttivita then falls back to
        /// CalcoloEsercizio.
        /// </summary>
        private int esercizio;
        private bool swesercizio;
        private bool swdatacompetenza;
        private bool swordinamentoragsoc;
        private DateTime datainizio;
        private DateTime datafine;
        private bool riportosaldo;
        private string tipoconto;
        /// <summary>
        /// Only one of these two filters is in use at a time. CtrTipoConto clears the account
        /// filter for types C, F and S, and the customer/supplier filter for G.
        /// </summary>
        private int? idcontofiltro;
        private int? idcliforfiltro;
        /// <summary>
        /// Optional cost-centre, contract and site filters. When one is set, a movement is kept
        /// only if its listacosti has an entry with the same id.
        /// </summary>
        private int? idcentrocosto;
        private int? idappaltocommessa;
        private int? idcantiere;
        private bool swaperturaeffettuata;
        private bool swrichiamoesterno;
        private bool swnodescrizione;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Aziendeattivita attivitacorrente;
        private Aziendeattivitadatiannuali datiannuali;
        private ObservableCollection<Aziende> listaaziende;
        /// <summary>
        /// Totals published by CaricaDati. riporto is the balance before DataInizio, including any
        /// carried-forward amount. The periodo fields cover DataInizio to DataFine, saldoalladata
        /// is the balance up to DataFine, and saldoiniziale sums the BA causals. The esercizio
        /// fields cover every counted row of the year, and saldoesercizio also starts from the
        /// carried balance.
        /// </summary>
        private decimal riporto;
        private decimal dareperiodo;
        private decimal avereperiodo;
        private decimal saldoperiodo;
        private decimal saldoalladata;
        private decimal saldoiniziale;
        private decimal saldoesercizio;
        private decimal dareesercizio;
        private decimal avereesercizio;
        private ObservableCollection<ListaEC> listaec;
        private bool swstampabutton;
        /// <summary>
        /// Print options read by CalcoloEstrattoConto and FineCalcoloEstrattoContoa. tipostampa "D"
        /// selects the detailed report and any other value the summary one. dalcodice and alcodice
        /// bound the account codes included, both ends inclusive.
        /// </summary>
        private string tipostampa;
        private bool saldozero;
        private bool swsolodalsozero;
        private bool bollatono;
        private bool sommachiusura;
        private bool saltopagina;
        private int dalcodice;
        private int alcodice;
        private bool swstampacontropartite;
        private string calcolostampa;
        /// <summary>
        /// Print output. listastampa holds one row per movement plus header, description and
        /// counterpart rows. listaschede holds one IdSchede with totals per account, and scheda is
        /// the account currently being built.
        /// </summary>
        private ObservableCollection<StampaEC> listastampa;
        private ObservableCollection<IdSchede> listaschede;
        private IdSchede scheda;
        private FiltroClientiFornitori filtriclifor;
        private Movimentimagazzino movimento;
        private Documentimagazzino documentomagazzino;
        private ClientiFornitori cliforcorrente;
        private ObservableCollection<Documentimagazzino> listadocumentimagazzino;


        /// <summary>
        /// A nonzero year recomputes DataInizio and DataFine through CalcoloPeriodo, so any period
        /// already typed is replaced. Set the year first and the dates after it. Zero leaves the
        /// dates as they are.
        /// </summary>
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
                if (value != 0)
                    CalcoloPeriodo();
            }
        }

        /// <summary>
        /// While true, SceltaAttivita does not move focus to the year box. RichiamoEsterno sets it
        /// only around its own call to SceltaAttivita.
        /// </summary>
        public bool swEsercizio
        {
            get { return swesercizio; }
            set
            {
                swesercizio = value;
                OnPropertyChanged("swEsercizio");
            }
        }
        /// <summary>
        /// When true, every calculation tests DataCompetenza against the period instead of
        /// DataRegistrazione. Rows whose DataCompetenza is null fall back to DataRegistrazione.
        /// </summary>
        public bool swDataCompetenza {
            get { return swdatacompetenza; }
            set
            {
                swdatacompetenza = value;
                OnPropertyChanged("swDataCompetenza");
            }
        }
        /// <summary>
        /// Makes FineCalcoloEstrattoContoa sort the print by account description instead of code.
        /// </summary>
        public bool swOrdinamentoRagsoc
        {
            get { return swordinamentoragsoc; }
            set {
                swordinamentoragsoc = value;
                OnPropertyChanged("swOrdinamentoRagsoc");
            }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        /// <summary>
        /// Requests the previous year's balance as opening carry. CaricaDati and CaricaMovimenti
        /// ignore it for general accounts of Tipo "E". SceltaAttivita clears it once the year's
        /// opening entry is recorded.
        /// </summary>
        public bool RiportoSaldo
        {
            get { return riportosaldo; }
            set
            {
                riportosaldo = value;
                OnPropertyChanged("RiportoSaldo");
            }
        }

        public string TipoConto
        {
            get { return tipoconto; }
            set
            {
                tipoconto = value;
                OnPropertyChanged("TipoConto");
            }
        }
        public int? IdContoFiltro
        {
            get { return idcontofiltro; }
            set
            {
                idcontofiltro = value;
                OnPropertyChanged("IdContoFiltro");
            }
        }
        public int? IdCliforFiltro
        {
            get { return idcliforfiltro; }
            set
            {
                idcliforfiltro = value;
                OnPropertyChanged("IdCliforFiltro");
            }
        }

        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }
        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set
            {
                idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }
        public int? IdCantiere
        {
            get { return idcantiere; }
            set
            {
                idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }
        /// <summary>
        /// Set by SceltaAttivita: true unless DatiAnnuali.AperturaEffettuata is true.
        /// </summary>
        public bool swAperturaEffettuata
        {
            get { return swaperturaeffettuata; }
            set
            {
                swaperturaeffettuata = value;
                OnPropertyChanged("swAperturaEffettuata");
            }
        }
        /// <summary>
        /// True while the page is opened through RichiamoEsterno. ImpostaAzienda does nothing while
        /// it is set.
        /// </summary>
        public bool swRichiamoEsterno
        {
            get { return swrichiamoesterno; }
            set
            {
                swrichiamoesterno = value;
                OnPropertyChanged("swRichiamoEsterno");
            }
        }
        /// <summary>
        /// Chooses which list control VisualizzaUC adds: the variant without description when true.
        /// </summary>
        public bool swNoDescrizione
        {
            get { return swnodescrizione; }
            set
            {
                swnodescrizione = value;
                OnPropertyChanged("swNoDescrizione");
            }
        }
        /// <summary>
        /// swPN is set by ModificaPN and cleared at the end of CaricaDati. swPdc gates
        /// ImpostaAzienda and is cleared when the company has no balance structure.
        /// </summary>
        public bool swPN { get; set; }
        public bool swPdc { get; set; }

        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public ObservableCollection<Aziendeattivita> ListaAttivita {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public Aziendeattivita AttivitaCorrente {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        public Aziendeattivitadatiannuali DatiAnnuali {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }            
        }

        public ObservableCollection<Aziende> ListaAziende {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        /// <summary>
        /// Lookup lists filled by the constructor or by ImpostaAzienda. The calculations find
        /// entries in them with First, which throws when an id is absent.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Tabelle> ListaTipoConto { get; set; }
        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Pianoconti> ListaConti { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }
        public ObservableCollection<Settoriattivita> ListaSettoriAttivita { get; set; }

        public decimal Riporto
        {
            get { return riporto; }
            set
            {
                riporto = value;
                OnPropertyChanged("Riporto");
            }
        }
        public decimal DarePeriodo
        {
            get { return dareperiodo; }
            set
            {
                dareperiodo = value;
                OnPropertyChanged("DarePeriodo");
            }
        }
        public decimal AverePeriodo
        {
            get { return avereperiodo; }
            set
            {
                avereperiodo = value;
                OnPropertyChanged("AverePeriodo");
            }
        }
        public decimal SaldoPeriodo
        {
            get { return saldoperiodo; }
            set
            {
                saldoperiodo = value;
                OnPropertyChanged("SaldoPeriodo");
            }
        }
        public decimal SaldoAllaData
        {
            get { return saldoalladata; }
            set
            {
                saldoalladata = value;
                OnPropertyChanged("SaldoAllaData");
            }
        }
        public decimal SaldoIniziale
        {
            get { return saldoiniziale; }
            set
            {
                saldoiniziale = value;
                OnPropertyChanged("SaldoIniziale");
            }
        }

        public decimal SaldoEsercizio
        {
            get { return saldoesercizio; }
            set
            {
                saldoesercizio = value;
                OnPropertyChanged("SaldoEsercizio");
            }
        }
        public decimal DareEsercizio
        {
            get { return dareesercizio; }
            set
            {
                dareesercizio = value;
                OnPropertyChanged("DareEsercizio");
            }
        }
        public decimal AvereEsercizio
        {
            get { return avereesercizio; }
            set
            {
                avereesercizio = value;
                OnPropertyChanged("AvereEsercizio");
            }
        }

        public ObservableCollection<ListaEC> ListaEC {
            get { return listaec; }
            set
            {
                listaec = value;
                OnPropertyChanged("ListaEC");
            }
        }

        /// <summary>
        /// False while a print or export runs. It is set back to true when the run ends or finds
        /// nothing to print.
        /// </summary>
        public bool swStampaButton
        {
            get { return swstampabutton; }
            set
            {
                swstampabutton = value;
                OnPropertyChanged("swStampaButton");
            }
        }

        public string TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }
        public bool SaldoZero
        {
            get { return saldozero; }
            set
            {
                saldozero = value;
                OnPropertyChanged("SaldoZero");
            }
        }
        /// <summary>
        /// When true, only accounts whose SaldoAllaData is zero are printed. SaldoZero false drops
        /// exactly those accounts instead.
        /// </summary>
        public bool swSoloDalsoZero
        {
            get { return swsolodalsozero; }
            set
            {
                swsolodalsozero = value;
                OnPropertyChanged("swSoloDalsoZero");
            }
        }
        /// <summary>
        /// When false, movements whose causal has swStampaBollato false are left off the detailed
        /// print. Their amounts still count in the totals, which are accumulated before this test.
        /// </summary>
        public bool BollatoNo
        {
            get { return bollatono; }
            set
            {
                bollatono = value;
                OnPropertyChanged("BollatoNo");
            }
        }
        /// <summary>
        /// When true, BC and PP causals count in the print totals like any other causal.
        /// </summary>
        public bool SommaChiusura
        {
            get { return sommachiusura; }
            set
            {
                sommachiusura = value;
                OnPropertyChanged("SommaChiusura");
            }
        }
        public bool SaltoPagina
        {
            get { return saltopagina; }
            set
            {
                saltopagina = value;
                OnPropertyChanged("SaltoPagina");
            }
        }
        public int DalCodice
        {
            get { return dalcodice; }
            set
            {
                dalcodice = value;
                OnPropertyChanged("DalCodice");
            }
        }
        public int AlCodice
        {
            get { return alcodice; }
            set
            {
                alcodice = value;
                OnPropertyChanged("AlCodice");
            }
        }

        /// <summary>
        /// When true, each printed movement lists every other line of its journal entry with its
        /// amount. When false, only the single counterpart of IVA-register causals is printed.
        /// </summary>
        public bool swStampaContropartite
        {
            get { return swstampacontropartite; }
            set
            {
                swstampacontropartite = value;
                OnPropertyChanged("swStampaContropartite");
            }
        }

        /// <summary>
        /// Progress text that the calculations append to as they go.
        /// </summary>
        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set
            {
                calcolostampa = value;
                OnPropertyChanged("CalcoloStampa");
            }
        }

        public ObservableCollection<StampaEC> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }

        public ObservableCollection<IdSchede> ListaSchede
        {
            get { return listaschede; }
            set
            {
                listaschede = value;
                OnPropertyChanged("ListaSchede");
            }
        }

        public IdSchede Scheda
        {
            get { return scheda; }
            set
            {
                scheda = value;
                OnPropertyChanged("Scheda");
            }
        }

        public FiltroClientiFornitori FiltriClifor
        {
            get { return filtriclifor; }
            set
            {
                filtriclifor = value;
                OnPropertyChanged("FiltriClifor");
            }
        }

        /// <summary>
        /// Rigo is the next sheet row for CaricaMovimentiExcel and starts at 2, because row 1 holds
        /// the headers. FileExcel is the workbook built by CalcoloEstrattoContoExcel.
        /// </summary>
        public int Rigo { get; set; }
        public FunzioniExcel FileExcel { get; set; }

        public Movimentimagazzino Movimento
        {
            get { return movimento; }
            set
            {
                movimento = value;
                OnPropertyChanged("Movimento");
            }
                }

        public Documentimagazzino DocumentoMagazzino
        {
            get { return documentomagazzino; }
            set
            {
                documentomagazzino = value;
                OnPropertyChanged("DocumentoMagazzino");
            }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino
        {
            get { return listadocumentimagazzino; }
            set
            {
                listadocumentimagazzino = value;
                OnPropertyChanged("ListaDocumentiMagazzino");
            }
        }

        public ClientiFornitori CliforCorrente
        {
            get { return cliforcorrente; }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }

        /// <summary>
        /// Both are created anew by each call to LeggiXml.
        /// </summary>
        private FatturazioneElettronicaProvider ProviderFE { get; set; }
        public FatturazioneElettronicaVVM VVMFE { get; set; }

        /// <summary>
        /// Loads the company and every lookup list before ImpostaAzienda, because LeggiClifor,
        /// reached from there, looks each sector's accounts up in ListaConti. Casting
        /// InfoGlobali.IdAziendaCorrente to int throws when it has no value.
        /// </summary>
        public EstrattoContoVVM(EstrattoContoProvider provider)
        {
            swRichiamoEsterno = false;
            this.provider = provider;
            // swPdc must be true here, or ImpostaAzienda does nothing.
            swPdc = true;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle() { Codice = "D", Descrizione = "Dettagliata" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "S", Descrizione = "Sintetica" });
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            ListaTipoConto = GestoreTabelle.GetTabelle(97, ValoreNullo.No);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S");
            ListaConti = GestorePianoConti.GetSottocontiPco(null, null, "C");
            // Contracts and sites are read for the current company, so AziendaCorrente must
            // already be loaded.
            ListaCommesse = provider.CaricaCommesse(AziendaCorrente.Id);
            ListaCantieri = provider.CaricaCantieri(AziendaCorrente.Id);
            ListaCentriCosto = provider.CaricaCentriCosto();
            ImpostaAzienda();
            swEsercizio = false;
            swDataCompetenza = false;
            swOrdinamentoRagsoc = false;
            // The page opens on general accounts with the list control that has no description.
            TipoConto = "G";
            swNoDescrizione = true;
            // Each command runs only while its check returns true. CaricaDati also repeats the
            // filter test itself.
            VisualizzaCommand = new DelegateCommand(o => CaricaDati(), o => AbilitaVisualizzaCommand());
            RicercaImportoCommand = new DelegateCommand(o => RicercaImporto(), o => AbilitaRicercaImporto());
            StampaDirettaCommand = new DelegateCommand(o => StampaDiretta(), o => AbilitaStampaDiretta());
            StampaExcelCommand = new DelegateCommand(o => StampaExcel(), o => AbilitaStampaDiretta());
            VisualizzaUC();
        }

        /// <summary>
        /// Each call builds a new list control bound to this instance and adds it to grdUCEC. The
        /// Excel button is shown only in debug mode or for one licence value.
        /// </summary>
        public void VisualizzaUC()
        {
            if (UCEC != null)
            {
                if (swNoDescrizione)
                {
                    UCECND = new UCEstrattoContoNoDescrizione(this);
                    UCEC.grdUCEC.Children.Add(UCECND);
                }
                else
                {
                    UCECD = new UCEstrattoContoDescrizione(this);
                    UCEC.grdUCEC.Children.Add(UCECD);
                }
                if (InfoGlobali.ModalitaDebug || InfoGlobali.LicenzaUso == "723")
                    UCEC.btnExcel.Visibility = Visibility.Visible;
                else
                    UCEC.btnExcel.Visibility = Visibility.Hidden;
            }
        }

        /// <summary>
        /// Loads customers/suppliers and marks, for each role, whether bridator activity-sector account
        /// needs a cost centre. Every sector and account used must be in the loaded lists, because
        /// First throws otherwise.
        /// </summary>
        private void LeggiClifor()
        {
            ListaClientiFornitori = provider.GetClientiFornitori();
            // Only customers/suppliers with a sector get their cost-centre flags set; the others
            // keep the defaults of their model.
            foreach (var item in ListaClientiFornitori.Where(x=>x.IdSettoreAttivita != null))
            {
                var attivita = ListaSettoriAttivita.First(x => x.Id == item.IdSettoreAttivita);
                if (!FunzioniNumeriche.IsNullOrZero(attivita.ContoCliente))
                {
                    var sco = ListaConti.First(x => x.Id == attivita.ContoCliente);
                    if (sco.swCentroCosto != null)
                        item.swCentroCostoCliente = sco.swCentroCosto.Value;
                }
                if (attivita.ContoFornitore != null)
                {
                    var sco = ListaConti.First(x => x.Id == attivita.ContoFornitore);
                    if (sco.swCentroCosto != null)
                        item.swCentroCostoFornitore = sco.swCentroCosto.Value;
                }
                if (attivita.ContoSocio != null)
                {
                    var sco = ListaConti.First(x => x.Id == attivita.ContoSocio);
                    if (sco.swCentroCosto != null)
                        item.swCentroCostoSocio = sco.swCentroCosto.Value;
                }
            }
        }

        /// <summary>
        /// Visualizza azienda impostata
        /// </summary>
        public void ImpostaAzienda()
        {
            // Runs only for a normal opening, because RichiamoEsterno loads the sectors and
            // customers itself.
            if (!swRichiamoEsterno && swPdc)
            {
                // The company is reloaded when it differs from the global one or lacks a balance
                // structure, so a change of the global company is picked up here.
                if (AziendaCorrente != null && (AziendaCorrente.Id != InfoGlobali.IdAziendaCorrente || FunzioniNumeriche.IsNullOrZero(AziendaCorrente.StrutturaBilancio)))
                    AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

                // Activities must be read before the year is set, and the year must be set before
                // SceltaAttivita looks up that year's annual data.
                LeggiAttivita();
                Esercizio = CalcoloEsercizio();
                SceltaAttivita();

                swRichiamoEsterno = false;

                // Without a balance structure, the sector and customer lists are emptied and swPdc
                // is cleared so later calls skip this method. The page is then closed.
                if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.StrutturaBilancio))
                {
                    MessageBox.Show("Manca struttura bilancio su azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    ListaSettoriAttivita = new ObservableCollection<Settoriattivita>();
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>();
                    swPdc = false;
                    InfoGlobali.ChiudiPagina("EstrattoConto");
                }
                else
                {
                    // The sectors must be loaded before LeggiClifor, which looks every sector id
                    // up in them.
                    ListaSettoriAttivita = provider.CaricaSettoriAttivita(AziendaCorrente.StrutturaBilancio.Value);
                    LeggiClifor();
                }
            }
        }

        /// <summary>
        /// Returns the company's current year, or the calendar year when that value is null or
        /// zero.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            return (int)AziendaCorrente.EsercizioCorrente;
        }

        /// <summary>
        /// Richiamo da pagina esterna
        /// </summary>
        /// <param name="idattivitarichiamo">id attivita'</param>
        /// <param name="eserciziorichiamo">Esercizio</param>
        public void RichiamoEsterno(int idattivitarichiamo, int eserciziorichiamo)
        {
            // Setting swRichiamoEsterno first keeps ImpostaAzienda from overriding the caller's
            // choices. An activity id not found in ListaAttivita leaves AttivitaCorrente null, so
            // SceltaAttivita uses blank annual data.
            swRichiamoEsterno = true;
            swPdc = true;
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == idattivitarichiamo);
            // Setting the year also resets the period to that year through CalcoloPeriodo.
            Esercizio = eserciziorichiamo;
            // swEsercizio is true only around SceltaAttivita, so that call does not move focus to
            // the year box.
            swEsercizio = true;
            SceltaAttivita();
            swEsercizio = false;
            // Needs AziendaCorrente.StrutturaBilancio to have a value; reading .Value throws
            // otherwise.
            ListaSettoriAttivita = provider.CaricaSettoriAttivita(AziendaCorrente.StrutturaBilancio.Value);
            LeggiClifor();
        }


        /// <summary>
        /// Abilita pulsante visualizza documento
        /// </summary>
        /// <returns>true se abilitato</returns>
        private bool AbilitaVisualizzaCommand()
        {
            // Every condition must hold: a company, a year from 2002 on, DataInizio not after
            // DataFine, a chosen type, and a nonzero account or customer/supplier filter. For
            // example, Esercizio 2001 disables the button whatever else is set.
            bool v = true;

            if (AziendaCorrente == null)
                v = false;
            if (Esercizio < 2002)
                v = false;
            if (DataInizio > DataFine)
                v = false;
            if (string.IsNullOrEmpty(TipoConto))
                v = false;
            if (FunzioniNumeriche.IsNullOrZero(IdContoFiltro) && FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                v = false;

            return v;
        }
        /// <summary>
        /// Abilita ricerca per importo
        /// </summary>
        /// <returns>True se abilitato</returns>
        private bool AbilitaRicercaImporto()
        {
            // Enabled only after CaricaDati has produced at least one row to search.
            bool v = true;
            if (ListaEC == null || ListaEC.Count() == 0)
                v = false;
            return v;
        }
        /// <summary>
        /// Abilita stampa diretta
        /// </summary>
        /// <returns>True se abilitato</returns>
        private bool AbilitaStampaDiretta()
        {
            // Disabled when there is nothing to print, meaning no rows and a zero year balance, or
            // when no account is chosen. An empty list with a nonzero SaldoEsercizio still allows
            // printing the carried balance.
            bool v = true;
            if (((ListaEC == null || ListaEC.Count() == 0) && SaldoEsercizio == 0))
                v = false;
            if (FunzioniNumeriche.IsNullOrZero(IdCliforFiltro) && FunzioniNumeriche.IsNullOrZero(IdContoFiltro))
                v = false;
            return v;
        }

        /// <summary>
        /// Legge attivita'
        /// </summary>
        internal void LeggiAttivita()
        {
            // ListaAttivita must be refreshed for the current company before the default activity
            // is picked from it.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            // Picks the lowest-code activity with a nonzero Id, or null when there is none.
            // Elsewhere an Id of 0 is treated as no activity.
            AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).FirstOrDefault(x => x.Id != 0);
        }
        /// <summary>
        /// Carica dati annuali attivita'
        /// </summary>
        internal void SceltaAttivita()
        {
            // A null activity or one with Id 0 takes the else branch, which uses blank annual
            // data.
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
            {
                // When the activity has no data for the year, the year goes back to the default
                // and DatiAnnuali keeps bridator previous value.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == Esercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio,
                                        MessageBoxButton.OK, MessageBoxImage.Error);
                    Esercizio = CalcoloEsercizio();
                    if (UCEC != null)
                        UCEC.txtEsercizio.Focus();
                }
                else
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
            }
            else
            {
                // Without an activity the annual data are blank, and a year still at zero falls
                // back to CalcoloEsercizio.
                DatiAnnuali = new Aziendeattivitadatiannuali();
                if(Esercizio == 0)
                    Esercizio = CalcoloEsercizio();
            }
            // The carry-forward option stays available only while the year's opening is not
            // recorded. Once it is, RiportoSaldo and Riporto are cleared because the opening
            // already holds the prior balance.
            swAperturaEffettuata = true;
            if (DatiAnnuali.AperturaEffettuata == true)
            {
                swAperturaEffettuata = false;
                RiportoSaldo = false;
                Riporto = 0;
            }

            // Focus goes to the year box unless a caller set swEsercizio to suppress it.
            if(UCEC != null && swEsercizio == false)
                UCEC.txtEsercizio.Focus();
        }
        /// <summary>
        /// Imposta la data inizio iniziale in base all'anno
        /// </summary>
        private void CalcoloPeriodo()
        {
            // Delegates to CalcoloPeriodoSolare and writes both results back through the
            // properties, which raises change notifications for both dates.
            DateTime dataInizio = new DateTime();
            DateTime dataFine = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio, ref dataInizio, ref dataFine, true);
            DataInizio = dataInizio;
            DataFine = dataFine;
        }
        /// <summary>
        /// Replica il valore in testata in tutti i righi 
        /// </summary>
        internal void CtrTipoConto()
        {
            // Empties the chooser area, then adds the control for the new type. A type other than
            // C, F, S or G leaves the area empty.
            if (UCEC.grdContropartita != null)
                UCEC.grdContropartita.Children.Clear();
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    // C, F and S choose a customer/supplier, so the account filter is cleared. The
                    // label shows the description of the type.
                    IdContoFiltro = null;
                    UCECCF = new UCEstrattoContoClifor(this);
                    UCEC.grdContropartita.Children.Add(UCECCF);
                    UCECCF.lblTipoCF.Content = MovimentiContabili.DescrizioneTipoConto(TipoConto);
                    break;
                case "G":
                    // G chooses a general account, so the customer/supplier filter is cleared.
                    IdCliforFiltro = null;
                    UCECSO = new UCEstrattoContoSottoconto(this);
                    UCEC.grdContropartita.Children.Add(UCECSO);
                    break;
            }
        }
        /// <summary>
        /// Controllo congruenza cantiere appalto
        /// </summary>
        /// <param name="idappaltocommessa"></param>
        /// <param name="idcantiere"></param>
        internal bool ctrCantiere(int? idappaltocommessa, int ? idcantiere)
        {
            Aziendeappaltocommessa Commesse = new Aziendeappaltocommessa();
            // The check runs only when both are set; the contract must be in ListaCommesse and bridator
            // site must equal the chosen one.
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                // First throws when the contract id is not in ListaCommesse.
                Commesse = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != Commesse.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio,
                                        MessageBoxButton.OK, MessageBoxImage.Error);
                    // After the message, false tells the caller the pair is rejected.
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Caricamento lista estratto conto
        /// </summary>
        internal void CaricaDati()
        {
            // Nothing is loaded until an account or a customer/supplier is chosen.
            if (FunzioniNumeriche.IsNullOrZero(IdContoFiltro) && FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                return;
            //Visualizza pagina principale estratto conto
            VisualizzaUC();

            // The account filter wins when it is set; otherwise the customer/supplier id is used.
            int idscheda = 0;
            if (!FunzioniNumeriche.IsNullOrZero(IdContoFiltro))
                idscheda = (int)IdContoFiltro;
            else
                idscheda = (int)IdCliforFiltro;

            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    break;
                case "G":
                    // For a general account of Tipo "E", carry-forward is switched off before any
                    // totals. First throws if the id is not among ListaSottoconti.
                    if (ListaSottoconti.First(x => x.Id == idscheda).Tipo == "E")
                        RiportoSaldo = false;
                    break;
            }


            ObservableCollection<ListaEC> lista = new ObservableCollection<ListaEC>();
            // An activity id of 0 stands for no activity.
            int? idattivita = 0;
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
                idattivita = AttivitaCorrente.Id;
            // Rows are read for the whole year of the chosen account. The period is applied below,
            // so rows outside it still feed the before-period and year totals.
            lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, idscheda);
            ListaEC = new ObservableCollection<ListaEC>();

            decimal saldoperiodo = new decimal();
            decimal saldoinizioperiodo = 0;
            decimal saldoiniziale = 0;
            // The carried balance is the previous year's balance at the end of that year's period,
            // as returned by CalcoloSaldi.
            if (RiportoSaldo)
            {
                DateTime dtinizioriporto = new DateTime();
                DateTime dtfineriporto = new DateTime();
                LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio - 1, ref dtinizioriporto, ref dtfineriporto, true);
                saldoinizioperiodo = MovimentiContabili.CalcoloSaldi((int)idattivita, Esercizio - 1, TipoConto, idscheda, dtfineriporto).Saldo;
            }
            decimal darefisicoperiodo = new decimal(0);
            decimal averefisicoperiodo = new decimal(0);
            decimal saldofisicoperiodo = new decimal(0);
            // The up-to-date and year balances start from the carried amount; the period and year
            // dare/avere sums start at zero.
            decimal saldofisicoiniziale = saldoinizioperiodo;
            decimal saldofisicoacdata = saldoinizioperiodo;
            decimal saldofisicoacperiodo = new decimal(0);
            decimal averefisicoacperiodo = new decimal(0);
            saldoperiodo = saldoinizioperiodo;
            foreach (var item in lista)
            {
                bool swok = true;
                // When a filter is set, a row passes only if some listacosti entry has that id, so
                // rows with an empty listacosti drop out. With both a cost centre and a site set,
                // both must match, though possibly in different entries.
                if (!FunzioniNumeriche.IsNullOrZero(IdCentroCosto) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCentroCosto == IdCentroCosto).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessa) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdAppaltoCommessa == IdAppaltoCommessa).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdCantiere) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCantiere == IdCantiere).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;

                if (swok)
                {
                    // Every row's causal must be in ListaCausali, or First throws.
                    var causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    // The counterpart's name or account description is appended on a new line of
                    // DescrizioneRigo. An id not found in the list is ignored.
                    switch (item.TipoContropartita)
                    {
                        case "C":
                        case "S":
                        case "F":
                            // A counterpart equal to the account being viewed is skipped, so a row
                            // never names bridator own account as counterpart.
                            if (!FunzioniNumeriche.IsNullOrZero(item.Contropartita) && item.Contropartita != IdCliforFiltro)
                            {
                                var cf = ListaClientiFornitori.FirstOrDefault(x => x.Id == item.Contropartita);
                                if (cf != null)
                                    item.DescrizioneRigo += System.Environment.NewLine + cf.RagionprineVane;
                            }
                            break;
                        default:
                            if (!FunzioniNumeriche.IsNullOrZero(item.Contropartita) && item.Contropartita != IdContoFiltro)
                            {
                                var cf = ListaSottoconti.FirstOrDefault(x => x.Id == item.Contropartita);
                                if (cf != null)
                                    item.DescrizioneRigo += System.Environment.NewLine + cf.Descrizione;
                            }
                            break;
                    }
                    item.Causale = causale.Codice;
                    item.DescrizioneCausale = causale.Descrizione;
                    item.TipoCausale = causale.TipoCausale;
                    // A causal whose AggiornamentoPco is neither "+" nor "-" leaves segno at 0, so
                    // bridator amounts are shown in the list but add nothing to any total.
                    int segno = 0;
                    switch (causale.AggiornamentoPco)
                    {
                        case "+":
                            segno = 1;
                            break;
                        case "-":
                            segno = -1;
                            break;
                    }
                    decimal dare = new decimal(0);
                    decimal avere = new decimal(0);
                    // The causal sign is applied to both sides. For example, ImportoDare 100 with
                    // a "-" causal gives dare -100, which lowers the balance.
                    if (item.ImportoDare != null)
                        dare = (decimal)item.ImportoDare * segno;
                    if (item.ImportoAvere != null)
                        avere = (decimal)item.ImportoAvere * segno;

                    DateTime dataControllo = item.DataRegistrazione;
                    if (swDataCompetenza && item.DataCompetenza != null)
                        dataControllo = (DateTime)item.DataCompetenza;
                    // Rows before DataInizio are not listed and only raise the carry. BC and PP
                    // causals are left out of every running total.
                    if (dataControllo < DataInizio)
                    {
                        if (item.TipoCausale != "BC" && item.TipoCausale != "PP")
                        { 
                            saldoinizioperiodo = saldoinizioperiodo + dare - avere;
                            saldoperiodo += dare - avere;
                            saldofisicoiniziale = saldofisicoiniziale + dare - avere;
                        }
                    }
                    else if (dataControllo <= DataFine)
                    {
                        // Rows in the period are listed even for BC and PP causals, but only the
                        // other rows get a running Saldo and count in the period totals. Rows
                        // after DataFine are not listed.
                        if (item.TipoCausale != "BC" && item.TipoCausale != "PP")
                        {
                            darefisicoperiodo = darefisicoperiodo + dare;
                            averefisicoperiodo = averefisicoperiodo + avere;
                            saldofisicoperiodo = saldofisicoperiodo + (dare - avere);
                            saldofisicoiniziale = saldofisicoiniziale + (dare - avere);
                            saldoperiodo += (dare - avere);
                            item.Saldo = saldoperiodo;
                        }
                        ListaEC.Add(item);
                    }
                    // BA causals add to the opening total whatever their date.
                    if (causale.TipoCausale == "BA")
                        saldoiniziale = saldoiniziale + (dare - avere);
                    // Year totals take every counted row of the year, including rows after
                    // DataFine.
                    if (item.TipoCausale != "BC" && item.TipoCausale != "PP")
                    { 
                        saldofisicoacperiodo += dare;
                        averefisicoacperiodo += avere;
                        saldofisicoacdata += (dare - avere);
                    }
                }
            }
            // Example: with a carry of 50, one earlier row with dare 20 and one period row with
            // avere 30, Riporto is 70, AverePeriodo 30, SaldoPeriodo -30, the row's Saldo 40,
            // SaldoAllaData 40 and SaldoEsercizio 40.
            Riporto = saldoinizioperiodo;
            DarePeriodo = darefisicoperiodo;
            AverePeriodo = averefisicoperiodo;
            SaldoPeriodo = saldofisicoperiodo;
            SaldoAllaData = saldofisicoiniziale;
            SaldoIniziale = saldoiniziale;
            DareEsercizio = saldofisicoacperiodo;
            AvereEsercizio = averefisicoacperiodo;
            SaldoEsercizio = saldofisicoacdata;
            swPN  = false;
        }
        /// <summary>
        /// Ricerca per importo
        /// </summary>
        internal void RicercaImporto()
        {
            decimal importo = new decimal(0);
            // Asks the user for the decimal amount to look for.
            InputBox tb = new InputBox("Importo da ricercare", TipoTexbox.Decimal, 8, 2);
            tb.ShowDialog();
            // Empty input keeps importo at 0, which leaves the list untouched.
            if (!string.IsNullOrEmpty(tb.Valore.ToString()))
                importo = tb.ValoreDecimale;

            if (importo != 0)
            {
                ObservableCollection<ListaEC> lista = new ObservableCollection<ListaEC>();
                // Keeps the shown rows whose stored Dare or Avere equals the amount exactly.
                // ListaEC is replaced, so a second search narrows the result further, and
                // CaricaDati is needed to see all rows again.
                foreach (var item in ListaEC)
                {
                    if (item.ImportoDare == importo || item.ImportoAvere == importo)
                        lista.Add(item);
                }
                ListaEC = new ObservableCollection<ListaEC>(lista);
            }
        }

        /// <summary>
        /// Apre la prima nota del movimento selezionato
        /// </summary>
        internal void ModificaPN(ListaEC movimentoselezionato)
        {
            // Opens the journal entry in bridator own page; swPN stays true until the next load resets
            // it.
            if (movimentoselezionato == null)
                return;
            swPN = true;
            int idprimanota = movimentoselezionato.IdPrimaNota;
            int idattivita = movimentoselezionato.IdAttivita;
            // Opens the journal page with the activity, year and entry id. The page object
            // returned is not used here.
            object pagina = MainWindow.NuovaPagina("Primanota", "RichiamoEsterno", new object[] { idattivita, Esercizio, idprimanota });
        }
        internal void LeggiMovimento(int? idpn)
        {
            // idpn is the Id of a ListaEC row, and that row must carry a stock movement id; First
            // and .Value throw otherwise.
            ListaDocumentiMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
            Movimento = MovimentiMagazzino.GetMovimentoMagazzino(ListaEC.First(x => x.Id == idpn).IdMovimentimagazzino.Value);
            // The articles and the net amount are filled in before the view is shown.
            MovimentiMagazzino.LetturaArticoli(Movimento);
            MovimentiMagazzino.CalcoloNettoPagare(Movimento);
            DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == Movimento.IdDocumentiMagazzino);
            // A blank customer is used when the movement has none. A customer id not in the list
            // leaves CliforCorrente null.
            CliforCorrente = new ClientiFornitori();
            if (!FunzioniNumeriche.IsNullOrZero(Movimento.IdClifor))
                CliforCorrente = ListaClientiFornitori.FirstOrDefault(x => x.Id == Movimento.IdClifor);
            VediPageMovimento();
        }
        internal void LeggiXml(int? idfe)
        {
            ProviderFE = new FatturazioneElettronicaProvider();
            VVMFE = new FatturazioneElettronicaVVM(ProviderFE);
            if (!FunzioniNumeriche.IsNullOrZero(idfe))
            {
                // A null or zero idfe does nothing beyond creating the provider and view-model.
                Tabellafe tabfe = ProviderFE.GetTabellaFe((int) idfe);
                string xml = VVMFE.VisualizzaDocumentoEsterno(idfe);
                // When the side panel cannot be opened, the invoice view-model shows the document
                // its own way. Otherwise the document goes into the embedded browser.
                if (UCDocumento(true, "X") == false)
                {
                    VVMFE.VisualizzazioneDocumentoEsterno(xml,tabfe);
                }
                else
                {
                    // The attachments button and UCEC.idfe are reset first, then set only when the
                    // record exists and has attachments.
                    UCEC.btnAllegati.Visibility = Visibility.Hidden;
                    UCEC.idfe = 0;
                    if (tabfe != null && tabfe.swAllegato == true)
                    {
                        UCEC.btnAllegati.Visibility = Visibility.Visible;
                        UCEC.idfe = tabfe.Id;
                    }
                    // The string returned by VisualizzaDocumentoEsterno is used as a local file
                    // path.
                    UCECX.webDocumento.Navigate(new Uri("file:///" + xml));
                }
            }
        }

        internal bool UCDocumento(bool swvisualizzazione, string tipo)
        {
            // A false request collapses the panel back to the 980-wide layout and reports false.
            if (swvisualizzazione == false)
            {
                UCEC.grdDocFE.Children.Clear();
                UCEC.Width = 980;
                UCEC.grdDoc.Width = new GridLength(0);
                return false;
            }

            //Controllo spazio disponibile nel monitor
            //SystemParameters.PrimaryScreenWidth include la barra di windows
            double widthsc = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);

            int width = 0;
            // Both "X" and "M" need 1860 pixels in total.
            switch (tipo)
            {
                case "X":
                    width = 1860;
                    break;
                case "M":
                    width = 1860;
                    break;
            }

            // Too narrow: the layout is reset as for a false request, and the caller falls back to
            // another view.
            if (widthsc < width)
            {
                UCEC.grdDocFE.Children.Clear();
                UCEC.Width = 980;
                UCEC.grdDoc.Width = new GridLength(0);
                return false;
            }

            // Only "X" adds its control here; for "M" the caller fills grdDocFE itself.
            UCEC.Width = width;
            UCEC.grdDoc.Width = new GridLength(width - 980);
            switch (tipo)
            {
                case "X":
                    UCECX = new UCEstrattoContoXML(this);
                    UCEC.grdDocFE.Children.Add(UCECX);
                    break;
            }
            return true;
        }

        internal void ChiudiDocumento()
        {
            // Same reset as the collapse branches of UCDocumento.
            UCEC.grdDocFE.Children.Clear();
            UCEC.Width = 980;
            UCEC.grdDoc.Width = new GridLength(0);
        }


        public void VediPageMovimento()
        {
            // On a narrow screen the movement opens as its own page on ListaUC. Otherwise a
            // side-panel view replaces whatever grdDocFE held.
            if (!UCDocumento(true,"M"))
                InfoPage.VediPage<UCEstrattoContoMovimentiMagazzino>(ListaUC, this);
            else
            {
                UCEstrattoContoMovimentiMagazzinodx movdx = new UCEstrattoContoMovimentiMagazzinodx(this);
                UCEC.grdDocFE.Children.Clear();
                UCEC.grdDocFE.Children.Add(movdx);
            }
        }
        public void ChiudiPaginaMovimenti()
        {
            InfoPage.EsciPage(ListaUC);
        }


        internal void StampaEC()
        {
            // Resets the options and clears every filter before opening the print page. The print
            // then starts from codes 1 to 999999 with zero-balance accounts excluded and page
            // breaks on.
            TipoStampa = "D";
            SaldoZero = false;
            swSoloDalsoZero = false;
            BollatoNo = true;
            SommaChiusura = false;
            SaltoPagina = true;
            IdCliforFiltro = null;
            IdContoFiltro = null;
            IdCentroCosto = null;
            IdCantiere = null;
            IdAppaltoCommessa = null;
            swStampaButton = true;
            DalCodice = 1;
            AlCodice = 999999;
            swStampaContropartite = false;
            InfoPage.VediPage<UCEstrattoContoStampa>(ListaUC, this);
        }

        internal void StampaDiretta()
        {
            // Prints only the account on screen: DalCodice and AlCodice both take its code, and
            // zero-balance accounts are kept. First throws when the filtered id is not in its
            // list.
            TipoStampa = "D";
            SaldoZero = true;
            swSoloDalsoZero = false;
            BollatoNo = true;
            SommaChiusura = false;
            SaltoPagina = true;
            if (TipoConto == "G")
            {
                DalCodice = ListaSottoconti.First(x => x.Id == IdContoFiltro).Codice;
                AlCodice = DalCodice;
            }
            else
            {
                DalCodice = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro).Codice;
                AlCodice = DalCodice;
            }
            swStampaContropartite = false;
            Stampa();
        }
        internal void Stampa()
        {
            // The customer/supplier filter dialog appears only for types C, F or S when no single
            // customer is chosen. Cancelling stops here with swStampaButton unchanged.
            FiltriClifor = new FiltroClientiFornitori();
            if (TipoConto != "G" && FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
            {
                WPFFiltriClientiFornitori f = new WPFFiltriClientiFornitori();
                FiltriClifor = f.ShowDialog();
                if (f.DialogResult.HasValue && !f.DialogResult.Value)
                    return;
            }
            // The button stays disabled until the completion handler or an empty result re-enables
            // it.
            swStampaButton = false;
            // CalcoloEstrattoConto runs on a worker thread, and FineCalcoloEstrattoContoa builds
            // the report when the worker completes.
            System.ComponentModel.BackgroundWorker BW = new System.ComponentModel.BackgroundWorker();
            BW.DoWork += new System.ComponentModel.DoWorkEventHandler(CalcoloEstrattoConto);
            BW.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineCalcoloEstrattoContoa);
            BW.RunWorkerAsync();
        }

        private void CalcoloEstrattoConto(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            CalcoloEstrattoConto();
        }
        private void CalcoloEstrattoConto()
        {
            // Clears both output lists, and ListaSchede is rebuilt from nothing on every run.
            CalcoloStampa = string.Empty;
            CalcoloStampa += "Lettura movimenti contabili" + Environment.NewLine;
            int? idattivita = 0;
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
                idattivita = AttivitaCorrente.Id;
            ListaStampa = new ObservableCollection<StampaEC>();
            ObservableCollection<StampaEC> listasc = new ObservableCollection<StampaEC>();
            ObservableCollection<ListaEC> lista = new ObservableCollection<ListaEC>();
            ListaSchede = new ObservableCollection<IdSchede>();
            // Agente.Listaclienti stays null unless an agent filter is set, and
            // ControlloFiltriClifor receives it as it is.
            Agenti Agente = new Agenti();
            Agente.Listaclienti = null;
            if (FiltriClifor.IdAgente != null)
                Agente = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    // A single chosen customer/supplier goes straight to CaricaMovimenti, without
                    // the code-range and dialog-filter checks.
                    if (!FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                    {
                        lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, (int)IdCliforFiltro);
                        CaricaMovimenti(lista, listasc, (int)IdCliforFiltro);
                        break;
                    }
                    // Otherwise all rows of the type are read once, then split per
                    // customer/supplier within the code range that passes the dialog filters.
                    lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, 0);
                    ObservableCollection<ClientiFornitori> listaclifor = provider.LeggiClifor(ListaClientiFornitori, TipoConto, Esercizio);
                    foreach (var itemc in listaclifor.OrderBy(c => c.Codice))
                    {
                        if (itemc.Codice < DalCodice || itemc.Codice > AlCodice)
                            continue;
                        if (GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, itemc.Zona, itemc.Nazione, itemc.IdRegione, itemc.IdProvincia, itemc.IdSettoreAttivita, itemc.Id, Agente.Listaclienti))
                        {
                            ObservableCollection<ListaEC> filtrolista = new ObservableCollection<ListaEC>(lista.Where(x => x.IdScheda == itemc.Id));
                            CaricaMovimenti(filtrolista, listasc, itemc.Id);
                        }
                    }
                    break;
                case "G":
                    // Without an account filter, each sub-account in the code range gets its share
                    // of the year's rows, even when it has none.
                    if (FunzioniNumeriche.IsNullOrZero(IdContoFiltro))
                    {
                        lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, 0);
                        foreach (var itemc in ListaSottoconti.OrderBy(c => c.Codice))
                        {
                            if (itemc.Codice < DalCodice || itemc.Codice > AlCodice)
                                continue;
                            ObservableCollection<ListaEC> filtrolista = new ObservableCollection<ListaEC>(lista.Where(x => x.IdScheda == itemc.Id));
                            CaricaMovimenti(filtrolista, listasc, itemc.Id);
                        }
                    }
                    else
                    {
                        lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, (int)IdContoFiltro);
                        CaricaMovimenti(lista, listasc, (int)IdContoFiltro);
                    }
                    break;
            }

            CalcoloStampa += "Applicazione filtri" + Environment.NewLine;
            // Only accounts recorded in ListaSchede move their rows to ListaStampa. With SaldoZero
            // false, those whose SaldoAllaData is zero are dropped; with swSoloDalsoZero, only
            // those at zero are kept.
            foreach (var items in listaschede)
            {
                bool swok = true;
                if (!SaldoZero && !swSoloDalsoZero && items.SaldoAllaData == 0)
                    swok = false;
                if (swSoloDalsoZero && items.SaldoAllaData != 0)
                    swok = false;

                if (swok)
                {
                    foreach (var itco in listasc.Where(x => x.IdScheda == items.IdScheda))
                    {
                        ListaStampa.Add(itco);
                    }
                }
            }

            // The same selection then trims ListaSchede, so both lists describe the same accounts.
            if (!SaldoZero)
                ListaSchede = new ObservableCollection<IdSchede>
                    (ListaSchede.Where(x => x.SaldoAllaData != 0));
            if (swSoloDalsoZero)
                ListaSchede = new ObservableCollection<IdSchede>
                    (ListaSchede.Where(x => x.SaldoAllaData == 0));

        }

        /// <summary>
        /// Adds the rows of one account to lista and bridator totals to ListaSchede. listamovimenti must
        /// already be limited to that account.
        /// </summary>
        private void CaricaMovimenti(ObservableCollection<ListaEC> listamovimenti, ObservableCollection<StampaEC> lista, int idscheda)
        {
            bool swintestazione = false;

            int? idattivita = 0;
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
                idattivita = AttivitaCorrente.Id;
            ClientiFornitori clifor = new ClientiFornitori();
            Pianoconti pianoconti = new Pianoconti();
            // First throws when the account id is not in its list.
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    clifor = ListaClientiFornitori.First(x => x.Id == idscheda);
                    break;
                case "G":
                    pianoconti = ListaSottoconti.First(x => x.Id == idscheda);
                    break;
            }
            Scheda = new IdSchede();
            Scheda.IdScheda = idscheda;
            Scheda.DallaData = DataInizio;
            Scheda.AllaData = DataFine;
            // A local copy, so the Tipo "E" rule switches carry-forward off for this account only.
            bool swriportosaldo = RiportoSaldo;
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    Scheda.Codice = clifor.Codice;
                    Scheda.DescrizioneConto = clifor.RagionprineVane;
                    break;
                case "G":
                    if (ListaSottoconti.First(x => x.Id == idscheda).Tipo == "E")
                        swriportosaldo = false;
                    Scheda.Codice = pianoconti.Codice;
                    Scheda.DescrizioneConto = pianoconti.Descrizione;
                    break;
            }

            decimal saldo = new decimal(0);

            //Riporto anni precedenti
            if (swriportosaldo)
                Scheda.Riporto = MovimentiContabili.CalcoloSaldi((int)idattivita, Esercizio - 1, TipoConto, idscheda, new DateTime(Esercizio, 12, 31)).Saldo;
            // The carried balance is split by sign. For example, Riporto -120 gives AvereAllaData
            // 120, and a zero carry leaves both at zero.
            if (Scheda.Riporto > 0)
                Scheda.DareAllaData = Scheda.Riporto;
            else
                Scheda.AvereAllaData = Math.Abs(Scheda.Riporto);
            Scheda.SaldoAllaData = Scheda.Riporto;
            Scheda.SaldoEsercizio = Scheda.Riporto;
            // saldo starts from the carry and is the running balance printed on each movement row.
            saldo = Scheda.Riporto;

            // An account with no movements still gets a "Riporto" header row when bridator
            // carried-forward balance is not zero, so it can still be printed.
            if (listamovimenti.Count() == 0)
            {
                if (!swintestazione && Scheda.Riporto != 0)
                {
                    StampaEC intestazione = new StampaEC();
                    this.IntestazioneRigo(intestazione, clifor.Id, clifor, pianoconti);
                    intestazione.DataRegistrazione = null;
                    intestazione.Causale = "Riporto";
                    if (Scheda.Riporto > 0)
                        intestazione.ImportoDare = Scheda.Riporto;
                    else
                        intestazione.ImportoAvere = Math.Abs(Scheda.Riporto);
                    intestazione.Saldo = Scheda.Riporto;
                    lista.Add(intestazione);
                    swintestazione = true;

                    //Riporto
                    Scheda.DarePeriodo = Scheda.DareAllaData;
                    // With no movements, the period and year totals simply repeat the carry.
                    Scheda.AverePeriodo = Scheda.AvereAllaData;
                    Scheda.DareAllaData = Scheda.DareAllaData;
                    Scheda.AvereAllaData = Scheda.AvereAllaData;
                    Scheda.DareEsercizio = Scheda.DareAllaData;
                    Scheda.AvereEsercizio = Scheda.AvereAllaData;
                    Scheda.SaldoPeriodo = Scheda.SaldoEsercizio;
                }
            }

            foreach (var item in listamovimenti)
            {
                bool swok = true;
                if (!FunzioniNumeriche.IsNullOrZero(IdCentroCosto) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCentroCosto == IdCentroCosto).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessa) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdAppaltoCommessa == IdAppaltoCommessa).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdCantiere) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCantiere == IdCantiere).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;

                if (swok)
                {
                    Causalicontabili causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    int segno = 0;
                    switch (causale.AggiornamentoPco)
                    {
                        case "+":
                            segno = 1;
                            break;
                        case "-":
                            segno = -1;
                            break;
                    }
                    decimal dare = new decimal(0);
                    decimal avere = new decimal(0);
                    if (item.ImportoDare != null)
                        dare = (decimal)item.ImportoDare * segno;
                    if (item.ImportoAvere != null)
                        avere = (decimal)item.ImportoAvere * segno;

                    // saldo moves with every kept row, whatever its date or causal type.
                    saldo = saldo + dare - avere;

                    // This adds into the view-model's SaldoIniziale, so BA amounts from every
                    // printed account add into one figure.
                    if (causale.TipoCausale == "BA")
                        SaldoIniziale = SaldoIniziale + dare - avere;
                    // && binds tighter than ||, so SommaChiusura alone lets BC and PP rows into
                    // the year totals.
                    if (causale.TipoCausale != "BC" && causale.TipoCausale != "PP" || SommaChiusura)
                    {
                        Scheda.DareEsercizio += dare;
                        Scheda.AvereEsercizio += avere;
                        Scheda.SaldoEsercizio += dare - avere;
                    }

                    DateTime data = item.DataRegistrazione;
                    if (swDataCompetenza && item.DataCompetenza != null)
                        data = (DateTime) item.DataCompetenza;
                    if (data >= DataInizio && data <= DataFine)
                    {
                        // The "Riporto" header is written once per account, just before bridator first
                        // in-period row, and only when the carried-forward balance is not zero.
                        if (!swintestazione && Scheda.Riporto != 0)
                        {
                            //Intestazione conto
                            StampaEC intestazione = new StampaEC();
                            this.IntestazioneRigo(intestazione, item.IdScheda, clifor, pianoconti);
                            intestazione.DataRegistrazione = null;
                            intestazione.Causale = "Riporto";
                            if (Scheda.Riporto > 0)
                                intestazione.ImportoDare = Scheda.Riporto;
                            else
                                intestazione.ImportoAvere = Math.Abs(Scheda.Riporto);
                            intestazione.Saldo = Scheda.Riporto;
                            lista.Add(intestazione);
                            swintestazione = true;
                        }
                        // Period totals follow the same BC/PP rule and also extend the up-to-date
                        // totals that began with the carry.
                        if (causale.TipoCausale != "BC" && causale.TipoCausale != "PP" || SommaChiusura)
                        {
                            Scheda.DarePeriodo += dare;
                            Scheda.AverePeriodo += avere;
                            Scheda.SaldoPeriodo += dare - avere;
                            Scheda.DareAllaData += dare;
                            Scheda.AvereAllaData += avere;
                            Scheda.SaldoAllaData += dare - avere;
                        }

                        //Registrazione
                        bool swstampa = true;
                        // Totals are already updated above, so a movement left off here still
                        // counts.
                        if (!BollatoNo && causale.swStampaBollato == false)
                            swstampa = false;
                        if (swstampa)
                        {
                            StampaEC movimentoec = new StampaEC();
                            movimentoec.IdScheda = item.IdScheda;
                            this.IntestazioneRigo(movimentoec, item.IdScheda, clifor, pianoconti);

                            movimentoec.DataRegistrazione = item.DataRegistrazione;
                            // A journal number, when set, replaces the registration number and is
                            // marked with an asterisk.
                            if (!FunzioniNumeriche.IsNullOrZero(item.NumeroGiornaleBollato))
                                movimentoec.NumeroRegistrazione = item.NumeroGiornaleBollato.ToString() + "*";
                            else
                                movimentoec.NumeroRegistrazione = item.NumeroRegistrazione.ToString();
                            movimentoec.DataDocumento = item.DataDocumento;
                            movimentoec.NumeroDocumento = item.NumeroDocumento;
                            movimentoec.ProtocolloIva = item.ProtocolloIva;
                            movimentoec.Causale = causale.Codice.Trim() + " " + causale.Descrizione;

                            // Amounts are printed as stored, without the causal sign, while Saldo
                            // uses the signed values.
                            movimentoec.ImportoDare = item.ImportoDare;
                            movimentoec.ImportoAvere = item.ImportoAvere;
                            movimentoec.Saldo = saldo;
                            lista.Add(movimentoec);

                            //Descrizione
                            string descrizione = string.Empty;
                            // The row's own description is preferred, then the entry's; with
                            // neither, no description row is added.
                            if (string.IsNullOrEmpty(item.DescrizioneRigo))
                                descrizione = item.DescrizioneRegistrazione;
                            else
                                descrizione = item.DescrizioneRigo;
                            if (!string.IsNullOrEmpty(descrizione))
                            { 
                                StampaEC descrizionedx = new StampaEC();
                                descrizionedx.IdScheda = item.IdScheda;
                                this.IntestazioneRigo(descrizionedx, item.IdScheda, clifor, pianoconti);
                                descrizionedx.Causale = descrizione;
                                lista.Add(descrizionedx);
                            }

                            //Contropartita
                            if (!string.IsNullOrEmpty(item.TipoContropartita)
                                && !FunzioniNumeriche.IsNullOrZero(item.Contropartita)
                                && !string.IsNullOrEmpty(causale.RegistroIVA)
                                && swStampaContropartite == false
                                && item.TipoContropartita != TipoConto
                                && item.IdScheda != item.Contropartita)
                            {
                                StampaEC contropartitadx = new StampaEC();
                                contropartitadx.IdScheda = item.IdScheda;
                                this.IntestazioneRigo(contropartitadx, item.IdScheda, clifor, pianoconti);

                                descrizione = string.Empty;
                                int codice = 0;
                                switch (item.TipoContropartita)
                                {
                                    case "C":
                                    case "F":
                                    case "S":
                                        descrizione = ListaClientiFornitori.First(x => x.Id == item.Contropartita).RagionprineVane;
                                        codice = ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice;
                                        break;
                                    case "G":
                                        descrizione = ListaSottoconti.First(x => x.Id == item.Contropartita).Descrizione;
                                        codice = ListaSottoconti.First(x => x.Id == item.Contropartita).Codice;
                                        break;
                                }
                                contropartitadx.Causale = item.TipoContropartita + codice.ToString() + " " + descrizione;
                                lista.Add(contropartitadx);
                            }

                            //Contropartite
                            if (swStampaContropartite)
                            {
                                // Each other line of the journal entry with a nonzero amount
                                // becomes a row that ends with the amount and D or A.
                                ObservableCollection<Primanotaconti> contropartite = provider.GetSottoconti(item.IdPrimaNota);
                                foreach (var itemco in contropartite)
                                {
                                    if ((itemco.TipoConto != TipoConto || itemco.IdScheda != idscheda) &&
                                        (!FunzioniNumeriche.IsNullOrZero(itemco.ImportoDare) ||
                                        !FunzioniNumeriche.IsNullOrZero(itemco.ImportoAvere)))
                                    {
                                        StampaEC contropartitadx = new StampaEC();
                                        contropartitadx.IdScheda = item.IdScheda;
                                        this.IntestazioneRigo(contropartitadx, item.IdScheda, clifor, pianoconti);

                                        descrizione = string.Empty;
                                        int codice = 0;
                                        switch (itemco.TipoConto)
                                        {
                                            case "C":
                                            case "F":
                                            case "S":
                                                descrizione = ListaClientiFornitori.First(x => x.Id == itemco.IdScheda).RagionprineVane;
                                                codice = ListaClientiFornitori.First(x => x.Id == itemco.IdScheda).Codice;
                                                break;
                                            case "G":
                                                descrizione = ListaSottoconti.First(x => x.Id == itemco.IdScheda).Descrizione;
                                                codice = ListaSottoconti.First(x => x.Id == itemco.IdScheda).Codice;
                                                break;
                                        }
                                        contropartitadx.Causale = (itemco.TipoConto + codice.ToString() + " " + descrizione).Trim();
                                        if (!FunzioniNumeriche.IsNullOrZero(itemco.ImportoDare))
                                            contropartitadx.Causale = contropartitadx.Causale + " " + itemco.ImportoDare.Value.ToString() + "D";
                                        else
                                            contropartitadx.Causale = contropartitadx.Causale + " " + itemco.ImportoAvere.Value.ToString() + "A";
                                        lista.Add(contropartitadx);
                                    }
                                }
                            }
                        }
                    }
                    else
                    {
                        // Rows before DataInizio move the carry and the up-to-date totals. Rows
                        // after DataFine count only in the year totals and in saldo.
                        if (data < DataInizio)
                        {
                            if (causale.TipoCausale != "BC" && causale.TipoCausale != "PP" || SommaChiusura)
                            {
                                Scheda.Riporto += dare - avere;
                                Scheda.DareAllaData += dare;
                                Scheda.AvereAllaData += avere;
                                Scheda.SaldoAllaData += dare - avere;
                            }
                        }
                    }
                }
            }
            // An account enters ListaSchede only with some nonzero total, and CalcoloEstrattoConto
            // needs that entry before it prints the account's rows.
            if (Scheda.DarePeriodo != 0 || Scheda.AverePeriodo != 0 || Scheda.SaldoPeriodo != 0 ||
                Scheda.SaldoEsercizio != 0)
                ListaSchede.Add(Scheda);
        }

        /// <summary>
        /// Copies the account's identity onto a print row. Customers/suppliers give code, name,
        /// address, town, payment terms and phone; general accounts give code and description.
        /// </summary>
        private void IntestazioneRigo(StampaEC rigo, int idscheda, ClientiFornitori clifor, Pianoconti pc)
        {
            rigo.IdScheda = idscheda;
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    rigo.Codice = clifor.Codice;
                    rigo.DescrizioneConto = clifor.RagionprineVane;
                    rigo.IndirizzoConto = clifor.Indirizzo;
                    rigo.localitaConto = clifor.Localita;
                    rigo.CondizionePagamento = clifor.CondizionePagamento;
                    rigo.Telefono = clifor.Telefono;
                    break;
                case "G":
                    rigo.Codice = pc.Codice;
                    rigo.DescrizioneConto = pc.Descrizione;
                    break;
            }
        }

        private void FineCalcoloEstrattoContoa(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            // A failure in the worker is rethrown here; otherwise the report is built.
            if (e.Error != null)
            {
                throw e.Error;
            }
            else
                FineCalcoloEstrattoContoa();
        }
        private void FineCalcoloEstrattoContoa()
        {
            // With no rows and no accounts, the user is told and the button is enabled again.
            if (ListaStampa.Count() == 0 && ListaSchede.Count() == 0)
            {
                MessageBox.Show("Nessun movimento da stampare");
                swStampaButton = true;
                return;
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // Report parameters: company name and address from its registry, activity, period, and
            // the descriptions of the active filters.
            List<ParametriReport> Parametri = new List<ParametriReport>();
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "RagionprineVane";
            par1.Valore = anagrafica.RagionprineVane;
            Parametri.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "Indirizzo";
            par2.Valore = anagrafica.Indirizzo;
            Parametri.Add(par2);
            ParametriReport par3 = new ParametriReport();
            par3.Nome = "Localita";
            par3.Valore = anagrafica.Localita;
            Parametri.Add(par3);
            ParametriReport par4 = new ParametriReport();
            par4.Nome = "Attivita";
            par4.Valore = AttivitaCorrente != null ? AttivitaCorrente.Descrizione : string.Empty;
            Parametri.Add(par4);
            ParametriReport par5 = new ParametriReport();
            par5.Nome = "DallaData";
            par5.Valore = DataInizio.ToShortDateString();
            Parametri.Add(par5);
            ParametriReport par6 = new ParametriReport();
            par6.Nome = "AllaData";
            par6.Valore = DataFine.ToShortDateString();
            Parametri.Add(par6);
            ParametriReport par7 = new ParametriReport();
            par7.Nome = "Commessa";
            // Each filter description must be in bridator lookup list when set, or First throws.
            if (IdAppaltoCommessa == null)
                par7.Valore = string.Empty;
            else
                par7.Valore = ListaCommesse.First(x => x.Id == IdAppaltoCommessa).Descrizione;
            Parametri.Add(par7);
            ParametriReport par8 = new ParametriReport();
            par8.Nome = "Cantiere";
            if (IdCantiere == null)
                par8.Valore = string.Empty;
            else
                par8.Valore = ListaCantieri.First(x => x.Id == IdCantiere).Descrizione;
            Parametri.Add(par8);
            ParametriReport par9 = new ParametriReport();
            par9.Nome = "CentroCosto";
            if (IdCentroCosto == null)
                par9.Valore = string.Empty;
            else
                par9.Valore = ListaCentriCosto.First(x => x.Id == IdCentroCosto).Descrizione;
            Parametri.Add(par9);

            // The detailed report gets both lists, sorted the same way, plus the name of its
            // totals section.
            if (TipoStampa == "D")
            {
                if (swOrdinamentoRagsoc)
                {
                    ListaStampa = new ObservableCollection<StampaEC>(ListaStampa.OrderBy(x => x.DescrizioneConto));
                    ListaSchede = new ObservableCollection<IdSchede>(ListaSchede.OrderBy(x => x.DescrizioneConto));
                }
                else
                {
                    ListaStampa = new ObservableCollection<StampaEC>(ListaStampa.OrderBy(x => x.Codice));
                    ListaSchede = new ObservableCollection<IdSchede>(ListaSchede.OrderBy(x => x.Codice));
                }

                ElsatixRepo stampa;
                var ListaGenerale = new List<object>();
                ListaGenerale.Add(ListaStampa);
                ListaGenerale.Add(ListaSchede);
                // With SaltoPagina set the report file without "SaltoPagina" in bridator name is used,
                // and the other one when it is not set. Both names are kept as they stand.
                if (SaltoPagina)
                    stampa = new ElsatixRepo("EstrattoConto", ListaGenerale, "EstrattoContoDettaglio.rdlc", Parametri, true, "EstrattoContoDettaglioTotali");
                else
                    stampa = new ElsatixRepo("EstrattoConto", ListaGenerale, "EstrattoContoDettaglioSaltoPagina.rdlc", Parametri, true, "EstrattoContoDettaglioTotali");

                    stampa.Show();
            }
            else
            {
                // The summary report gets only ListaSchede and the type's description, which must
                // be in ListaTipoConto.
                ParametriReport par11 = new ParametriReport();
                par11.Nome = "Tipo";
                par11.Valore = ListaTipoConto.First(x => x.Codice == TipoConto).Descrizione;
                Parametri.Add(par11);

                // Sorted by code first, then sorted again by description when that order is
                // requested.
                ListaSchede = new ObservableCollection<IdSchede>(ListaSchede.OrderBy(o => o.Codice));
                if (swOrdinamentoRagsoc)
                    ListaSchede = new ObservableCollection<IdSchede>(ListaSchede.OrderBy(x => x.DescrizioneConto));

                ElsatixRepo stampa = new ElsatixRepo("EstrattoConto", ListaSchede, "EstrattoContoSintetico.rdlc", Parametri);
                    stampa.Show();
            }
            // Re-enables printing once the report is shown.
            swStampaButton = true;
        }

        internal void StampaDx()
        {
            // Same calculation and report as Stampa, but on the calling thread. The dialog appears
            // for every non-G type, even when a customer is chosen.
            FiltriClifor = new FiltroClientiFornitori();
            if (TipoConto != "G")
            {
                WPFFiltriClientiFornitori f = new WPFFiltriClientiFornitori();
                FiltriClifor = f.ShowDialog();
                if (f.DialogResult.HasValue && !f.DialogResult.Value)
                    return;
            }
            CalcoloEstrattoConto();
            FineCalcoloEstrattoContoa();
        }

        internal void StampaExcel()
        {
            // Sets the same options as StampaDiretta and shows no dialog. The worker then computes
            // the rows, and FineCalcoloEstrattoContoe writes them to a sheet.
            TipoStampa = "D";
            SaldoZero = true;
            swSoloDalsoZero = false;
            BollatoNo = true;
            SommaChiusura = false;
            SaltoPagina = true;
            if (TipoConto == "G")
            {
                DalCodice = ListaSottoconti.First(x => x.Id == IdContoFiltro).Codice;
                AlCodice = DalCodice;
            }
            else
            {
                DalCodice = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro).Codice;
                AlCodice = DalCodice;
            }
            swStampaContropartite = false;
            FiltriClifor = new FiltroClientiFornitori();
            swStampaButton = false;
            System.ComponentModel.BackgroundWorker BW = new System.ComponentModel.BackgroundWorker();
            BW.DoWork += new System.ComponentModel.DoWorkEventHandler(CalcoloEstrattoConto);
            BW.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineCalcoloEstrattoContoe);
            BW.RunWorkerAsync();
        }

        private void FineCalcoloEstrattoContoe(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            // Only ListaStampa is checked, because the sheet lists print rows.
            if (ListaStampa.Count() == 0)
            {
                MessageBox.Show("Nessun movimento da stampare");
                swStampaButton = true;
                return;
            }
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            string m = "estrattoconto";
            FunzioniExcel Excel = new FunzioniExcel(m, true);
            // Row 1 holds the company and row 2 the year and period. The counter is increased
            // before each write, so the account description lands on row 4 and the first print row
            // on row 6, in columns A to I.
            int rigo = 1;
            Excel.ScriviCella("F" + rigo, anagrafica.RagionprineVane);
            rigo++;
            Excel.ScriviCella("F" + rigo, "Esercizio: " + Esercizio.ToString("0000") + "  dalla data " + DataInizio.ToShortDateString() + " alla data " + DataFine.ToShortDateString());
            rigo++;
            rigo++;
            // Uses the first account's description, which fits the single account StampaExcel
            // selects.
            Excel.ScriviCella("F" + rigo, ListaSchede.First().DescrizioneConto);
            rigo++;
            foreach (var item in ListaStampa)
            {
                rigo++;
                // Empty or zero values leave their cells blank.
                if (!FunzioniNumeriche.IsNullOrZero(item.DataRegistrazione))
                    Excel.ScriviCella("A" + rigo, ((DateTime)item.DataRegistrazione).ToShortDateString());
                if(!string.IsNullOrEmpty(item.NumeroRegistrazione))
                    Excel.ScriviCella("B" + rigo, item.NumeroRegistrazione);
                if (!FunzioniNumeriche.IsNullOrZero(item.DataDocumento))
                    Excel.ScriviCella("C" + rigo, ((DateTime)item.DataDocumento).ToShortDateString());
                if (!string.IsNullOrEmpty(item.NumeroDocumento))
                    Excel.ScriviCella("D" + rigo, item.NumeroDocumento);
                if (!string.IsNullOrEmpty(item.ProtocolloIva))
                    Excel.ScriviCella("E" + rigo, item.ProtocolloIva);
                if (!string.IsNullOrEmpty(item.Causale))
                    Excel.ScriviCella("F" + rigo, item.Causale);
                if (!FunzioniNumeriche.IsNullOrZero(item.ImportoDare))
                    Excel.ScriviCella("G" + rigo, item.ImportoDare);
                if (!FunzioniNumeriche.IsNullOrZero(item.ImportoAvere))
                    Excel.ScriviCella("H" + rigo, item.ImportoAvere);
                if (!FunzioniNumeriche.IsNullOrZero(item.Saldo))
                    Excel.ScriviCella("I" + rigo, item.Saldo);
            }
            // The file is saved under StampeExport in the shared folder. When SalvaFile returns
            // null nothing is saved, but the workbook is still closed.
            string pathexport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\";
            string nomecsv = Libreria.Varie.SalvaFile(pathexport,"estrattoconto","xls");
            if (nomecsv != null)
                Excel.SaveAs(nomecsv);
            Excel.Close();
            swStampaButton = true;
        }

        internal void ExcelStampa()
        {
            // Runs the flat export on a worker with the range and filters as they currently stand.
            swStampaButton = false;
            System.ComponentModel.BackgroundWorker BW = new System.ComponentModel.BackgroundWorker();
            BW.DoWork += new System.ComponentModel.DoWorkEventHandler(CalcoloEstrattoContoExcel);
            BW.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineCalcoloEstrattoContoExcel);
            BW.RunWorkerAsync();
        }

        private void CalcoloEstrattoContoExcel(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            string m = "estrattoconto";
            FileExcel = new FunzioniExcel(m, true);
            // Header row of fourteen columns, A to N; data starts on row 2.
            FileExcel.ScriviCella("A1", "Codice");
            FileExcel.ScriviCella("B1", "Descrizione conto");
            FileExcel.ScriviCella("C1", "Data reg.");
            FileExcel.ScriviCella("D1", "Nr reg.");
            FileExcel.ScriviCella("E1", "Tipo movimento");
            FileExcel.ScriviCella("F1", "Descrizione reg.");
            FileExcel.ScriviCella("G1", "Data doc.");
            FileExcel.ScriviCella("H1", "Nr. doc.");
            FileExcel.ScriviCella("I1", "Protocollo");
            FileExcel.ScriviCella("J1", "Codice c.");
            FileExcel.ScriviCella("K1", "Descrizione contropartita");
	         FileExcel.ScriviCella("L1", "Dare");
            FileExcel.ScriviCella("M1", "Avere");
            FileExcel.ScriviCella("N1", "Saldo");
            Rigo = 2;
            CalcoloStampa = string.Empty;
            CalcoloStampa += "Lettura movimenti contabili" + Environment.NewLine;
            int? idattivita = 0;
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
                idattivita = AttivitaCorrente.Id;
            ObservableCollection<ListaEC> lista = new ObservableCollection<ListaEC>();
            // Exports every account of the type within DalCodice to AlCodice that has at least one
            // row. Dialog filters and balance options are not applied here, and no carried balance
            // is added.
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, 0);
                    ObservableCollection<ClientiFornitori> listaclifor = provider.LeggiClifor(ListaClientiFornitori, TipoConto, Esercizio);
                    foreach (var itemc in listaclifor.OrderBy(c => c.Codice))
                    {
                        if (itemc.Codice < DalCodice || itemc.Codice > AlCodice)
                            continue;
                        ObservableCollection<ListaEC> filtrolista = new ObservableCollection<ListaEC>(lista.Where(x => x.IdScheda == itemc.Id));
                        if (filtrolista.Count() > 0)
                            CaricaMovimentiExcel(filtrolista, itemc.Id);
                    }
                    break;
                case "G":
                    lista = provider.GetListaEC(Esercizio, AziendaCorrente.Id, (int)idattivita, TipoConto, 0);
                    foreach (var itemc in ListaSottoconti.OrderBy(c => c.Codice))
                    {
                        if (itemc.Codice < DalCodice || itemc.Codice > AlCodice)
                            continue;
                        ObservableCollection<ListaEC> filtrolista = new ObservableCollection<ListaEC>(lista.Where(x => x.IdScheda == itemc.Id));
                        if (filtrolista.Count() > 0)
                            CaricaMovimentiExcel(filtrolista, itemc.Id);
                    }
                    break;
            }

            string pathexport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\";
            string nomecsv = Libreria.Varie.SalvaFile(pathexport, "estrattoconto", "xls");
            if (nomecsv != null)
                FileExcel.SaveAs(nomecsv);
            FileExcel.Close();
        }

        private void CaricaMovimentiExcel(ObservableCollection<ListaEC> listamovimenti, int idscheda)
        {
            ClientiFornitori clifor = new ClientiFornitori();
            Pianoconti pianoconti = new Pianoconti();
            // Scheda is replaced, and only its code and description are used for the rows.
            Scheda = new IdSchede();
            Scheda.IdScheda = idscheda;
            decimal saldo = 0;
            switch (TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    clifor = ListaClientiFornitori.First(x => x.Id == idscheda);
                    Scheda.Codice = clifor.Codice;
                    Scheda.DescrizioneConto = clifor.RagionprineVane;
                    break;
                case "G":
                    pianoconti = ListaSottoconti.First(x => x.Id == idscheda);
                    Scheda.Codice = pianoconti.Codice;
                    Scheda.DescrizioneConto = pianoconti.Descrizione;
                    break;
            }

            foreach (var item in listamovimenti)
            {
                bool swok = true;
                if (!FunzioniNumeriche.IsNullOrZero(IdCentroCosto) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCentroCosto == IdCentroCosto).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessa) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdAppaltoCommessa == IdAppaltoCommessa).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;
                if (!FunzioniNumeriche.IsNullOrZero(IdCantiere) && (item.listacosti.Count() == 0 || item.listacosti.Where(x => x.IdCantiere == IdCantiere).Count() == 0 || item.listacosti.Count() == 0))
                    swok = false;

                if (swok)
                {
                    Causalicontabili causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile);
                    int segno = 0;
                    switch (causale.AggiornamentoPco)
                    {
                        case "+":
                            segno = 1;
                            break;
                        case "-":
                            segno = -1;
                            break;
                    }
                    decimal dare = new decimal(0);
                    decimal avere = new decimal(0);
                    if (item.ImportoDare != null)
                        dare = (decimal)item.ImportoDare * segno;
                    if (item.ImportoAvere != null)
                        avere = (decimal)item.ImportoAvere * segno;

                    // saldo starts at 0 for each account and runs over every kept row, including
                    // those before the period, so column N shows the balance of the year's rows so
                    // far.
                    saldo = saldo + dare - avere;

                    DateTime data = item.DataRegistrazione;
                    if (swDataCompetenza && item.DataCompetenza != null)
                        data = (DateTime)item.DataCompetenza;
                    // One sheet row per movement inside the period.
                    if (data >= DataInizio && data <= DataFine)
                    {
                        FileExcel.ScriviCella("A" + Rigo, Scheda.Codice.ToString());
                        FileExcel.FormatoNumeroricoCella("A" + Rigo, "0");
                        FileExcel.AllineamentoCella("A" + Rigo, "R");
                        FileExcel.ScriviCella("B" + Rigo, Scheda.DescrizioneConto);
                        FileExcel.ScriviCella("C" + Rigo, item.DataRegistrazione.ToShortDateString());
                        FileExcel.FormatoNumeroricoCella("C" + Rigo, "dd/mm/yyyy");
                        FileExcel.AllineamentoCella("C" + Rigo, "C");
                        FileExcel.ScriviCella("D" + Rigo, item.NumeroRegistrazione.ToString());
                        FileExcel.FormatoNumeroricoCella("D" + Rigo, "0");
                        FileExcel.AllineamentoCella("D" + Rigo, "R");
                        FileExcel.ScriviCella("E" + Rigo, causale.Codice.Trim() + " " + causale.Descrizione);
                        if (string.IsNullOrEmpty(item.DescrizioneRigo))
                            FileExcel.ScriviCella("F" + Rigo, item.DescrizioneRegistrazione);
                        else
                            FileExcel.ScriviCella("F" + Rigo, item.DescrizioneRigo);
                        if (!FunzioniNumeriche.IsNullOrZero(item.DataDocumento))
                        {
                            FileExcel.ScriviCella("G" + Rigo, ((DateTime)item.DataDocumento).ToShortDateString());
                            FileExcel.FormatoNumeroricoCella("G" + Rigo, "dd/mm/yyyy");
                            FileExcel.AllineamentoCella("G" + Rigo, "C");
                        }
                        FileExcel.ScriviCella("H" + Rigo, item.NumeroDocumento);
                        FileExcel.FormatoNumeroricoCella("H" + Rigo, "General");
                        FileExcel.AllineamentoCella("H" + Rigo, "L");
                        FileExcel.ScriviCella("I" + Rigo, item.ProtocolloIva);

                        //Contropartita
                        if (!string.IsNullOrEmpty(item.TipoContropartita)
                            && !FunzioniNumeriche.IsNullOrZero(item.Contropartita)
                            && !string.IsNullOrEmpty(causale.RegistroIVA)
                            && swStampaContropartite == false
                            && item.TipoContropartita != TipoConto
                            && item.IdScheda != item.Contropartita)
                        {
                            switch (item.TipoContropartita)
                            {
                                case "C":
                                case "F":
                                case "S":
                                    FileExcel.ScriviCella("J" + Rigo, ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice);
                                    FileExcel.FormatoNumeroricoCella("J" + Rigo, "0");
                                    FileExcel.AllineamentoCella("J" + Rigo, "R");
                                    FileExcel.ScriviCella("K" + Rigo, ListaClientiFornitori.First(x => x.Id == item.Contropartita).RagionprineVane);
                                    break;
                                case "G":
                                    FileExcel.ScriviCella("J" + Rigo, ListaSottoconti.First(x => x.Id == item.Contropartita).Codice);
                                    FileExcel.FormatoNumeroricoCella("J" + Rigo, "0");
                                    FileExcel.AllineamentoCella("J" + Rigo, "R");
                                    FileExcel.ScriviCella("K" + Rigo, ListaSottoconti.First(x => x.Id == item.Contropartita).Descrizione);
                                    break;
                            }
                        }
                        // Unlike the report, L and M hold the signed amounts and stay blank when
                        // zero.
                        if (dare != 0)
                        {
		                FileExcel.ScriviCella("L" + Rigo, dare.ToString());
		                FileExcel.FormatoNumeroricoCella("L" + Rigo, "0.##");
            		    }
                        if (avere != 0)
                        {
		                FileExcel.ScriviCella("M" + Rigo, avere.ToString());
		                FileExcel.FormatoNumeroricoCella("M" + Rigo, "0.##");
            		    }
                        FileExcel.AllineamentoCella("L" + Rigo, "R");
                        FileExcel.AllineamentoCella("M" + Rigo, "R");
                        FileExcel.ScriviCella("N" + Rigo, saldo);
                        FileExcel.FormatoNumeroricoCella("N" + Rigo, "0.##");
                        FileExcel.AllineamentoCella("N" + Rigo, "R");

                        // Rigo is shared across accounts, so the next account continues on the
                        // following row.
                        Rigo++;
                    }
                }
            }
        }

        private void FineCalcoloEstrattoContoExcel(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            // A worker failure is rethrown after the progress text is updated, and the button is
            // then left disabled.
            CalcoloStampa += "Fine " + Environment.NewLine;
            if (e.Error != null)
            {
                throw e.Error;
            }
            swStampaButton = true;
        }
        /// <summary>
        /// The names passed by the setters must match the property names for the bindings to
        /// refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Esci()
        {
            // Leaves the current page by popping ListaUC.
            InfoPage.EsciPage(ListaUC);
        }

    }
}
