using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using LibreriaContabilita.Model;
using Libreria;
using MovimentiMagazzino.Model;
using Libreria.Specializzazioni;
using LibreriaMagazzino.DataAccess;
using LibreriaContabilita.DataAccess;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using MovimentiMagazzino.DataAccess;
using System.Data.SqlClient;
using LibreriaProvvigioni.DataAccess;
using LibreriaMagazzino.StrutturaDB;
using LibreriaContabilita.StrutturaDB;
using Main.DataAccess;
using LibreriaModelStampe.Model;
using LibreriaModelStampe.DataAccess;
using Microsoft.EntityFrameworkCore;
using Microsoft.Office.Interop.Excel;
using System.Xml.Serialization;
using Microsoft.Win32;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.ModelloLogico;
using FatturazioneElettronica.ControlliVari;
using LibreriaMagazzino;
using System.Windows.Xps.Packaging;
using LibreriaProduzione.Model;
using LibreriaProduzione.DataAccess;
using FatturazioneElettronica.ControlliVari.Tabelle;
using System.Windows.Threading;
using FatturazioneElettronica.ControlliVari.Strutture;
using Controlli;
using LibreriaMagazzino.DocumentoTrasporto;
using Libreria.Operativita;
using LibreriaMagazzino.Rimanenze;
using static Libreria.Report.DatiIntestatario;
using MovimentiMagazzino.Applicazioni;
using MovimentiMagazzino.VisualizzaMovimenti;
using LibreriaProvvigioni.Provvigioni;
using LibreriaMagazzino.Etichette;
using DocumentFormat.OpenXml.Spreadsheet;
using LibreriaProduzione.ConfigurazioneMacchine;
using Libreria.ControlliComuni;
using LibreriaCespiti.ModelWPF;
using LibreriaProduzione.Schedulazioni;
using LibreriaProduzione.Cicli;
using GestioneAnagrafica.ModelWPF;
using GestioneAnagrafica.WPFClasses;
using Main.ModelWPF;
using MovimentiLogistica.Model;
using MovimentiMagazzino.WPFClasses;
using LibreriaProvvigioni.Model;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        public bool NuovoItem = false;

        private ToolTip tooltip = new ToolTip();

        private ContextMenu popuparticolocodice = new ContextMenu();
        private ContextMenu popuparticolodescrizione = new ContextMenu();
        private ContextMenu popuparticoloprezzo = new ContextMenu();
        private ContextMenu popuparticoloqta = new ContextMenu();
        private ContextMenu popupcommento = new ContextMenu();

        #region "Proprietà"

        public Visibility swSianVisibility45
        {
            get { return swsianvisibility45; }
            set
            {
                swsianvisibility45 = value;
                OnPropertyChanged("swSianVisibility45");
            }
        }

        public bool swSian46
        {
            get { return swsian46; }
            set
            {
                swsian46 = value;
                OnPropertyChanged("swSian46");
            }
        }

        public Visibility swSianVisibility46
        {
            get { return swsianvisibility46; }
            set
            {
                swsianvisibility46 = value;
                OnPropertyChanged("swSianVisibility46");
            }
        }

        public bool swSian47
        {
            get { return swsian47; }
            set
            {
                swsian47 = value;
                OnPropertyChanged("swSian47");
            }
        }

        /// <summary>
        ///  Indica la visibilità dello SIAN 47
        /// </summary>
        public Visibility swSianVisibility47
        {
            get { return swsianvisibility47; }
            set
            {
                swsianvisibility47 = value;
                OnPropertyChanged("swSianVisibility47");
            }
        }



        /// <summary>
        ///  Indica (True/False) se lo SIAN 48 deve essere stampato o meno
        /// </summary>
        public bool swSian48
        {
            get { return swsian48; }
            set
            {
                swsian48 = value;
                OnPropertyChanged("swSian48");
            }
        }

        /// <summary>
        ///  Indica la visibilità dello SIAN 48
        /// </summary>
        public Visibility swSianVisibility48
        {
            get { return swsianvisibility48; }
            set
            {
                swsianvisibility48 = value;
                OnPropertyChanged("swSianVisibility48");
            }
        }
        public bool StampaswImportIvati
        {
            get { return stampaswimportivati; }
            set
            {
                stampaswimportivati = value;
                OnPropertyChanged("StampaswImportIvati");
            }
        }

        /// <summary>
        ///  Lista delle tabelle dei tipi di calcolo del costo
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoCalcolo { get; set; }


        public string StampaTipoCalcolo
        {
            get { return stampatipocalcolo; }
            set
            {
                stampatipocalcolo = value;
                OnPropertyChanged("StampaTipoCalcolo");
            }
        }

        public ObservableCollection<TotaliRicavo> ListaRicavi
        {
            get { return listaricavi; }
            set
            {
                listaricavi = value;
                OnPropertyChanged("ListaRicavi");
            }
        }
        public TotaliRicavo TotaliRicavi
        {
            get { return totaliricavi; }
            set
            {
                totaliricavi = value;
                OnPropertyChanged("TotaliRicavi");
            }
        }

        public ObservableCollection<Tabelle> ListaDocmagFiltro
        {
            get { return listadocmagfiltro; }
            set
            {
                listadocmagfiltro = value;
                OnPropertyChanged("ListaDocmagFiltro");
            }
        }

        /// <summary>
        ///  Indica la visibilità della parte che riporta le destinazioni nel filtro di ricerca
        /// </summary>
        public bool swDestinazioni
        {
            get { return swdestinazioni; }
            set
            {
                swdestinazioni = value;
                OnPropertyChanged("swDestinazioni");
            }
        }

        /// <summary>
        ///  Lista per le stampe del libro giornale
        /// </summary>
        public ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiStampa { get; set; }

        /// <summary>
        ///  Singolo item della lista delle stampe del libro giornale
        /// </summary>
        public DocumentiMagazzinoReport RigoStampa { get; set; }

        /// <summary>
        ///  Percorso del file che viene allegato all'email
        /// </summary>
        public string PercorsoImmagine { get; set; }


        public ObservableCollection<TotaliCausale> ListaTotaliCausale
        {
            get { return listatotalicausale; }
            set
            {
                listatotalicausale = value;
                OnPropertyChanged("ListaTotaliCausale");
            }

        }

        public ObservableCollection<TotaliSottoconti> ListaTotaliSottoconti
        {
            get { return listatotalisottoconti; }
            set
            {
                listatotalisottoconti = value;
                OnPropertyChanged("ListaTotaliSottoconti");
            }

        }

        public ObservableCollection<TotaliUtentiDocumenti> ListaTotaliDocumenti
        {
            get { return listatotalidocumenti; }
            set
            {
                listatotalidocumenti = value;
                OnPropertyChanged("ListaTotaliDocumenti");
            }

        }

        public Totali Totali
        {
            get { return totali; }
            set
            {
                totali = value;
                OnPropertyChanged("Totali");
            }
        }

        public string PercorsoFile
        {
            get { return percorsofile; }
            set
            {
                percorsofile = value;
                OnPropertyChanged("PercorsoFile");
            }
        }

        public ObservableCollection<Account> ListaAccount { get; set; }

        /// <summary>
        ///  Parametro di filtro per l'id dell'account selezionato
        /// </summary>
        public Nullable<int> IdAccountFiltro
        {
            get { return idaccountfiltro; }
            set
            {
                idaccountfiltro = value;
                OnPropertyChanged("IdAccountFiltro");
            }
        }
        /// <summary>
        ///  Indica l'indirizzo dell'Email del cliente/fornitore
        /// </summary>
        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }

        /// <summary>
        ///  Lista che riporta i tracciati record dell'import delle fatture fornitore
        /// </summary>
        public ObservableCollection<TabellaImportFP> ListaTabellaImportFP { get; set; }

        /// <summary>
        ///  Id della tabella che riporta il tracciato record per l'import delle fatture dei fornitori
        /// </summary>
        public int IdTabellaImportFP
        {
            get { return idtabellaimportfp; }
            set
            {
                idtabellaimportfp = value;
                OnPropertyChanged("IdTabellaImportFP");
            }
        }

        /// <summary>
        ///  Tabella che definisce le posizioni delle varie colonne per l'import delle fatture dei fornitori
        /// </summary>
        public TabellaImportFP ImportFP { get; set; }

        /// <summary>
        ///  Percorso del file che riporta i dati della fattura da caricare
        /// </summary>
        public string FileFatturaImport
        {
            get { return filefatturaimport; }
            set
            {
                filefatturaimport = value;
                OnPropertyChanged("FileFatturaImport");
            }
        }

        /// <summary>
        ///  Data del documento
        /// </summary>
        public Nullable<DateTime> DataDocumentoImport
        {
            get { return datadocumentoimport; }
            set
            {
                datadocumentoimport = value;
                OnPropertyChanged("DataDocumentoImport");
            }
        }

        /// <summary>
        ///  Numero del documento
        /// </summary>
        public string NumeroDocumentoImport
        {
            get { return numerodocumentoimport; }
            set
            {
                numerodocumentoimport = value;
                OnPropertyChanged("NumeroDocumentoImport");
            }
        }

        /// <summary>
        ///  Data di evasione della riga del documento
        /// </summary>
        public Nullable<DateTime> DataConsegnaImport
        {
            get { return dataconsegnaimport; }
            set
            {
                dataconsegnaimport = value;
                OnPropertyChanged("DataConsegnaImport");
            }
        }

        /// <summary>
        ///  Codice dell'articolo
        /// </summary>
        public string CodiceArticoloImport
        {
            get { return codicearticoloimport; }
            set
            {
                codicearticoloimport = value;
                OnPropertyChanged("CodiceArticoloImport");
            }
        }

        /// <summary>
        ///  Codice a barre dell'articolo
        /// </summary>
        public string CodiceBarraImport
        {
            get { return codicebarraimport; }
            set
            {
                codicebarraimport = value;
                OnPropertyChanged("CodiceBarraImport");
            }
        }

        /// <summary>
        ///  Descrizione dell'articolo
        /// </summary>
        public string DescrizioneImport
        {
            get { return descrizioneimport; }
            set
            {
                descrizioneimport = value;
                OnPropertyChanged("DescrizioneImport");
            }
        }

        /// <summary>
        ///  Lista passata dalla MainWindow che riporta la tabella dei fe
        /// </summary>
        public ObservableCollection<Tabellafe> ListaTabellaFe
        {
            get { return listatabellafe; }
            set
            {
                listatabellafe = value;
                OnPropertyChanged("ListaTabellaFe");
            }
        }

        /// <summary> 
        ///  Provider contenente le istanze al contesto e alla connessione per il database che riporta
        ///  le informazioni sulle fatture elettroniche
        /// </summary> 
        private FatturazioneElettronicaProvider ProviderFE { get; set; }

        /// <summary>
        ///  VM utilizzato per il collegamento al programma per la creazione delle fatture elettroniche
        /// </summary>
        public FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM VVMFE { get; set; }

        /// <summary>
        ///  Indica il tipo di invio: test/definitivo
        /// </summary>
        public string TipoInvio
        {
            get { return tipoinvio; }
            set
            {
                tipoinvio = value;
                OnPropertyChanged("TipoInvio");
            }
        }

        /// <summary>
        ///  Indica il nome della ragione sociale della ditta da cercare
        /// </summary>
        public string FERicercaAnagrafica
        {
            get { return fericercaanagrafica; }
            set
            {
                fericercaanagrafica = value;
                OnPropertyChanged("FERicercaAnagrafica");
            }
        }

        /// <summary>
        ///  Lista che riporta la data della tabella del tipo di invio
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }

        /// <summary>
        ///  Riporta la lista delle tabelle come ad esempio il tipo di modalità di pagamento o il tipo cessione prestazione
        /// </summary>
        public Tabellafe TabellaFe { get; set; }


        /// <summary>
        ///  Indica (True/False) se è applicata la selezione dei documenti con tipo carico
        /// </summary>
        public bool swTipoCarico
        {
            get { return swtipocarico; }
            set
            {
                swtipocarico = value;
                OnPropertyChanged("swTipoCarico");
            }
        }

        /// <summary>
        ///  Indica (True/False) se è applicata la selezione dei documenti con tipo scarico
        /// </summary>
        public bool swTipoScarico
        {
            get { return swtiposcarico; }
            set
            {
                swtiposcarico = value;
                OnPropertyChanged("swTipoScarico");
            }
        }

        /// <summary>
        ///  Indica il conto, quindi il numero di documenti ottenuti
        /// </summary>
        public int Conta
        {
            get { return conta; }
            set
            {
                conta = value;
                OnPropertyChanged("Conta");
            }
        }

        /// <summary>
        ///  Indica l'esercizio di controllo
        /// </summary>
        public int EsercizioControllo
        {
            get { return eserciziocontrollo; }
            set
            {
                eserciziocontrollo = value;
                OnPropertyChanged("EsercizioControllo");
            }
        }

        public string ctrNumerazioni
        {
            get { return ctrnumerazioni; }
            set
            {
                ctrnumerazioni = value;
                OnPropertyChanged("ctrNumerazioni");
            }
        }

        public bool swPrezziNettiIvati { get; set; }

        /// <summary>
        ///  Id del movimento di cavallotto che deve essere selezionato, passato dal suo movimento di automatismo 
        /// </summary>
        public int IdMovimentoScadenza { get; set; }

        /// <summary>
        ///  Anni da sommare alla data di automatismo per la creazione/spostamento della riga
        /// </summary>
        public int AnniRinnovo { get; set; }

        /// <summary>
        ///  Immagine dell'articolo presente nel movimento di automatismo
        /// </summary>
        public string ArticoloScadenze { get; set; }

        /// <summary>
        ///  Quantità presente nel movimento di automatismo
        /// </summary>
        public Nullable<decimal> QuantitaScadenze { get; set; }

        /// <summary>
        ///  Lista dei movimenti di cavallotto delle scadenze
        /// </summary>
        public ObservableCollection<Movimentazionearticoli> ListaMovimentiScadenze { get; set; }


        /// <summary>
        ///  Movimento di cavallotto per la gestione delle scadenze
        /// </summary>
        public Movimentazionearticoli MovimentoScadenze
        {
            get { return movimentoscadenze; }
            set
            {
                movimentoscadenze = value;
                OnPropertyChanged("MovimentoScadenze");
            }
        }

        /// <summary>
        ///  Riporta l'email del referente a cui indirizzare l'avviso di scadenza al cliente
        /// </summary>
        public Referenti ReferenteScadenza
        {
            get { return referentescadenza; }
            set
            {
                referentescadenza = value;
                OnPropertyChanged("ReferenteScadenza");
            }
        }

        /// <summary>
        ///  Riporta il VM dei dati della fattura elettronica aggiuntivi a quelli del documento
        /// </summary>
        public Datife DatiFe
        {
            get { return datife; }
            set
            {
                datife = value;
                OnPropertyChanged("DatiFe");
            }
        }

        /// <summary>
        ///  Riporta il VM dei dati aggiuntivi della fattura elettronica sui documenti per la sezione dei documenti delle fatture
        ///  collegati
        /// </summary>
        public Datifedocumenti DatiFeDoc
        {
            get { return datifedoc; }
            set
            {
                datifedoc = value;
                OnPropertyChanged("DatiFeDoc");
            }
        }

        /// <summary>
        ///  Indica (True/False) se la sezione della fatturazione elettronica per queste sezioni dei dati del documento:
        ///  Dati documento trasporto
        ///  Parte dei DP del documento
        /// </summary>
        public bool swSezioneFE
        {
            get { return swsezionefe; }
            set
            {
                swsezionefe = value;
                OnPropertyChanged("swSezioneFE");
            }
        }

        /// <summary>
        ///  VM dell'app dei movimenti
        /// </summary>
        public ObservableCollection<Movimentiapp> ListaMovimentiApp
        {
            get { return listamovimentiapp; }
            set
            {
                listamovimentiapp = value;
                OnPropertyChanged("ListaMovimentiApp");
            }
        }

        /// <summary>
        ///  Movimento corrente
        /// </summary>
        public Movimentiapp MovimentoApp { get; set; }

        /// <summary>
        ///  Lista delle tabelle del tipo dei documenti
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoApp { get; set; }


        /// <summary>
        ///  Riporta il codice del tipo dei documenti selezionato
        /// </summary>
        public string TipoApp
        {
            get { return tipoapp; }
            set
            {
                tipoapp = value;
                OnPropertyChanged("TipoApp");
            }
        }

        /// <summary>
        ///  Riporta l'id del documento selezionato
        /// </summary>
        public Nullable<int> IdDocumentoApp
        {
            get { return iddocumentoapp; }
            set
            {
                iddocumentoapp = value;
                OnPropertyChanged("IdDocumentoApp");
            }
        }

        /// <summary>
        ///  Data incassi
        /// </summary>
        public DateTime DataIncassi
        {
            get { return dataincassi; }
            set
            {
                dataincassi = value;
                OnPropertyChanged("DataIncassi");
            }
        }

        /// <summary>
        ///  Id della causale incassi
        /// </summary>
        public Nullable<int> IdCausaleIncasso
        {
            get { return idcausaleincasso; }
            set
            {
                idcausaleincasso = value;
                OnPropertyChanged("IdCausaleIncasso");
            }
        }

        /// <summary>
        ///  Indica (True/False) se deve essere selezionato solo i ddt da incassare non collegati a alle fatture
        ///  oppure tutti i documenti (non collegati)
        /// </summary>
        public bool swSoloDDT
        {
            get { return swsoloddt; }
            set
            {
                swsoloddt = value;
                OnPropertyChanged("swSoloDDT");
            }
        }

        /// <summary>
        ///  Lista dei clienti/fornitori da incassare
        /// </summary>
        public ObservableCollection<CliforIncassi> ClientiIncassi
        {
            get { return clientiincassi; }
            set
            {
                clientiincassi = value;
                OnPropertyChanged("ClientiIncassi");
            }
        }

        /// <summary>
        ///  Lista dei divisori dei pagamenti
        /// </summary>
        public ObservableCollection<TipiIncassiApp> ListaTipiIncassiApp
        {
            get { return listatipiincassiapp; }
            set
            {
                listatipiincassiapp = value;
                OnPropertyChanged("ListaTipiIncassiApp");
            }
        }

        /// <summary>
        ///  Id del sottoconto dell'app
        /// </summary>
        public Nullable<int> IdSottocontoApp
        {
            get { return idsottocontoapp; }
            set
            {
                idsottocontoapp = value;
                OnPropertyChanged("IdSottocontoApp");
            }
        }


        /// <summary>
        ///  Totale indicante la somma della chiusura selezionata
        /// </summary>
        public Venditabancochiusure ChiusuraTotali
        {
            get { return chiusuratotali; }
            set
            {
                chiusuratotali = value;
                OnPropertyChanged("ChiusuraTotali");
            }
        }

        /// <summary>
        ///  Lista delle chiusure della banca
        /// </summary>
        public ObservableCollection<Venditabancochiusure> ListaChiusure
        {
            get { return listachiusure; }
            set
            {
                listachiusure = value;
                OnPropertyChanged("ListaChiusure");
            }
        }

        /// <summary>
        ///  Indica la quantità dell'articolo nel magazzino 9900
        /// </summary>
        public decimal EsistenzaGiglio
        {
            get { return esistenzagiglio; }
            set
            {
                esistenzagiglio = value;
                OnPropertyChanged("EsistenzaGiglio");
            }
        }

        /// <summary>
        ///  Lista contenente gli articoli della distinta base
        /// </summary>
        public ObservableCollection<DistintaBasedettaglio> ListaDbDettaglio { get; set; }

        /// <summary>
        ///  Articolo corrente sulla lista della distinta base
        /// </summary>
        public DistintaBasedettaglio DistintaBaseArticolo
        {
            get { return distintabasearticolo; }
            set
            {
                distintabasearticolo = value;
                OnPropertyChanged("DistintaBaseArticolo");
            }
        }

        /// <summary>
        ///  Riporta la riga del documento di magazzino
        /// </summary>
        public Movimentimagazzinodistinta ArticoloDistintaSostitutivo
        {
            get { return articolodistintasostitutivo; }
            set
            {
                articolodistintasostitutivo = value;
                OnPropertyChanged("ArticoloDistintaSostitutivo");
            }
        }

        /// <summary>
        ///  Lista degli articoli sostitutivi per ogni articolo della distinta base
        /// </summary>
        public ObservableCollection<ListaArticoliSostitutivi> ListaSostitutiviDistinta
        {
            get { return listasostitutividistinta; }
            set
            {
                listasostitutividistinta = value;
                OnPropertyChanged("ListaSostitutiviDistinta");
            }
        }

        /// <summary>
        ///  Riporta la lista degli articoli ricambi per una macchina di magazzino
        /// </summary>
        public ObservableCollection<Articoliricambiconsumabili> ListaArticoliRicambi
        {
            get { return listaarticoliricambi; }
            set
            {
                listaarticoliricambi = value;
                OnPropertyChanged("ListaArticoliRicambi");
            }
        }

        /// <summary>
        ///  Servono per la visualizzazione dei dati riguardanti i Renting
        /// </summary>
        public Libreria.Model.datirt DatiRT
        {
            get { return datirt; }
            set
            {
                datirt = value;
                OnPropertyChanged("DatiRT");
            }
        }

        public string ColonnaOrdinamento { get; set; }

        public ListSortDirection TipoOrdinamento { get; set; }
        #endregion

        public MovimentiMagazzinoVVM(MovimentiMagazzinoProvider provider)
        {
            swRichiamoEsterno = false;

            this.provider = provider;

            // When no company is selected yet, the user must pick one before anything else loads,
            // because every lookup below depends on the current company id.
            if (InfoGlobali.IdAziendaCorrente.IsNullOrZero())
            {
                var WPFRicercaAzienda = new GestioneAnagrafica.WPFRicercaAzienda();
                var aziendaselez = WPFRicercaAzienda.ShowDialog();
                // If the picker is closed without a choice the constructor returns early, leaving
                // the model only partly built: provider and swRichiamoEsterno are set but
                // AziendaCorrente, the controls and all lookup lists stay unset.
                if (aziendaselez == null)
                    return;
                // The selected id is narrowed with Convert.ToInt16, so an id above 32767 throws an
                // OverflowException here instead of being stored.
                InfoGlobali.IdAziendaCorrente = Convert.ToInt16(aziendaselez.Id);
                InfoGlobali.AziendaCorrente = aziendaselez.RagionprineVane;

                // The user data is refreshed only after the global company id and name have been
                // set, so it runs against the newly chosen company.
                var datiUtente = new CambioAziendaProvider();
                datiUtente.AggiornaUtenti();
            }

            #region "Lettura tabelle di base"

            // The cast to int assumes IdAziendaCorrente now has a value; this holds either because
            // it was already set or because the picker above set it.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            // Reads the 770 data by the company's registry id (IdAnagrafica), not by the company
            // id used just above.
            Dati770Azienda = provider.GetDati770(AziendaCorrente.IdAnagrafica);

            PercorsoImmagine = provider.GetLogoAzienda(AziendaCorrente.Id);

            // The filter control and the main control both receive this model while it is still
            // being built, so they must not read the lookup lists in their constructors; those
            // lists are filled only further down.
            UCMF = new UCMovimentiMagazzinoFiltri(this);
            UCM = new UCMovimentiMagazzino(this);





            // The general data for accounting and warehouse are read before the date filters,
            // because the start date below is derived from DGMagazzino.
            DGContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();

            ListaAccount = provider.GetaAccount();

            // Excise tables are read by code, each with the same second argument true.
            ListaUtfRegistri = Accise.GetTabelleaccise("TA15", true);
            ListaUtfStoccaggio = Accise.GetTabelleaccise("TA16", true);

            ListaTA03 = Accise.GetTabelleaccise("TA03", true);

            ListaTA22 = Accise.GetTabelleaccise("TA22", true);

            // Generic tables are read by numeric code; only the effects table (7) is loaded with
            // the null value in use, the others without it.
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.NonUtilizzato);
            ListaTipoRigo = GestoreTabelle.GetTabelle(72, ValoreNullo.NonUtilizzato);
            ListaTipoDocumenti = GestoreTabelle.GetTabelle(74, ValoreNullo.NonUtilizzato);
            ListaTipiEffetti = GestoreTabelle.GetTabelle(7, ValoreNullo.Utilizzato);

            // The 770 causals are the only table here loaded in descending order.
            ListaCausali770 = GestoreTabelle.GetTabelle(45, OrdineTabelle.DESC);

            // In the filter lists the first entry has a null code and stands for "all" or "not
            // set", so choosing it clears that filter.
            ListaTipoRichiesta = new ObservableCollection<Tabelle>();
            {
                ListaTipoRichiesta.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
                ListaTipoRichiesta.Add(new Tabelle() { Codice = "C", Descrizione = "Cliente" });
                ListaTipoRichiesta.Add(new Tabelle() { Codice = "F", Descrizione = "Fornitore" });
                ListaTipoRichiesta.Add(new Tabelle() { Codice = "D", Descrizione = "Deposito" });
                // "CF" is a two-letter code next to the one-letter ones, so comparisons must use
                // the whole string, not only bridator first character.
                ListaTipoRichiesta.Add(new Tabelle() { Codice = "CF", Descrizione = "Clienti/Fornitori" });
            }
            ListaTipoEvasione = new ObservableCollection<Tabelle>();
            {
                ListaTipoEvasione.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
                ListaTipoEvasione.Add(new Tabelle() { Codice = "T", Descrizione = "Totale" });
                ListaTipoEvasione.Add(new Tabelle() { Codice = "P", Descrizione = "Parziale" });
                ListaTipoEvasione.Add(new Tabelle() { Codice = "N", Descrizione = "Non evaso" });
            }
            ListaTipoConsegna = new ObservableCollection<Tabelle>();
            {
                // The delivery type list starts with an entry whose code and description are both
                // null, so the combo can show an empty choice.
                ListaTipoConsegna.Add(new Tabelle() { Codice = null, Descrizione = null });
                ListaTipoConsegna.Add(new Tabelle() { Codice = "D", Descrizione = "Dal giorno" });
                ListaTipoConsegna.Add(new Tabelle() { Codice = "E", Descrizione = "Entro il giorno" });
                ListaTipoConsegna.Add(new Tabelle() { Codice = "I", Descrizione = "Il giorno" });
            }

            ListaTrasportoCura = new ObservableCollection<Tabelle>();
            {
                // The blank entry uses a single space as bridator description, not null, so the row
                // keeps bridator height in the combo.
                ListaTrasportoCura.Add(new Tabelle() { Codice = null, Descrizione = " " });
                ListaTrasportoCura.Add(new Tabelle() { Codice = "D", Descrizione = "Destinatario" });
                ListaTrasportoCura.Add(new Tabelle() { Codice = "M", Descrizione = "Mittente" });
                ListaTrasportoCura.Add(new Tabelle() { Codice = "V", Descrizione = "Vettore" });
            }
            ListaTributi = new ObservableCollection<Tabelle>();
            {
                ListaTributi.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                // The tax codes use the same text for code and description.
                ListaTributi.Add(new Tabelle() { Codice = "1040", Descrizione = "1040" });
                ListaTributi.Add(new Tabelle() { Codice = "1038", Descrizione = "1038" });
            }
            ListaTipoArticolo = new ObservableCollection<Tabelle>();
            {
                ListaTipoArticolo.Add(new Tabelle { Codice = "M", Descrizione = "Merce" });
                ListaTipoArticolo.Add(new Tabelle { Codice = "S", Descrizione = "Servizi" });
                // Codes "K" and "k" differ only by case, kit with stock versus kit without stock,
                // so any lookup on this list must compare case-sensitively.
                ListaTipoArticolo.Add(new Tabelle { Codice = "K", Descrizione = "Kit con esistenza" });
                ListaTipoArticolo.Add(new Tabelle { Codice = "k", Descrizione = "Kit senza esistenza" });
            }
            ListaTipoCaricoScarico = new ObservableCollection<Tabelle>();
            {
                ListaTipoCaricoScarico.Add(new Tabelle { Codice = "P", Descrizione = "Pezzi" });
                ListaTipoCaricoScarico.Add(new Tabelle { Codice = "C", Descrizione = "Confezioni" });
            }

            ListaMatricole = new ObservableCollection<Tabelle>();
            {
                ListaMatricole.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
                ListaMatricole.Add(new Tabelle { Codice = "S", Descrizione = "Gestione matricole" });
                ListaMatricole.Add(new Tabelle { Codice = "Q", Descrizione = "Matricole a quantità" });
            }

            ListaTipoScadenze = new ObservableCollection<Tabelle>();
            {
                ListaTipoScadenze.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
                ListaTipoScadenze.Add(new Tabelle { Codice = "A", Descrizione = "Creazione da acquisto" });
                ListaTipoScadenze.Add(new Tabelle { Codice = "V", Descrizione = "Creazione da vendite" });
            }


            ListaSezioniFE = new ObservableCollection<Tabelle>();
            {
                // These two-letter codes name the e-invoice sections that can be attached to a
                // document.
                ListaSezioniFE.Add(new Tabelle { Codice = "OA", Descrizione = "Ordine acquisto" });
                ListaSezioniFE.Add(new Tabelle { Codice = "CO", Descrizione = "Dati contratto" });
                ListaSezioniFE.Add(new Tabelle { Codice = "CV", Descrizione = "Dati convenzione" });
                ListaSezioniFE.Add(new Tabelle { Codice = "RI", Descrizione = "Dati ricezione" });
                ListaSezioniFE.Add(new Tabelle { Codice = "FC", Descrizione = "Fatture collegate" });
                ListaSezioniFE.Add(new Tabelle { Codice = "BO", Descrizione = "Dati DDT" });
            }
            ListaTipoCalcolo = new ObservableCollection<Tabelle>();
            {
                ListaTipoCalcolo.Add(new Tabelle { Codice = "M", Descrizione = "Costo medio" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "U", Descrizione = "Costo ultimo" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "I", Descrizione = "Costo iniziale" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "P", Descrizione = "Costo medio ponderato" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "S", Descrizione = "Costo standard" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "T", Descrizione = "Prezzo medio vendita" });
                ListaTipoCalcolo.Add(new Tabelle { Codice = "F", Descrizione = "FIFO" });
            }
            ListaTipoApp = new ObservableCollection<Tabelle>();
            {
                ListaTipoApp.Add(new Tabelle { Codice = "V", Descrizione = "Vendite" });
                ListaTipoApp.Add(new Tabelle { Codice = "R", Descrizione = "Richieste" });
                ListaTipoApp.Add(new Tabelle { Codice = "T", Descrizione = "Trasferimento" });
                ListaTipoApp.Add(new Tabelle { Codice = "I", Descrizione = "Impegni" });
                ListaTipoApp.Add(new Tabelle { Codice = "O", Descrizione = "Ordini" });
                ListaTipoApp.Add(new Tabelle { Codice = "C", Descrizione = "Carichi" });
                ListaTipoApp.Add(new Tabelle { Codice = "S", Descrizione = "Scarichi" });
                // "SP" and "IC" share their first letter with "S" and "I", so a match on the first
                // character alone would pick the wrong type.
                ListaTipoApp.Add(new Tabelle { Codice = "SP", Descrizione = "Spese" });
                ListaTipoApp.Add(new Tabelle { Codice = "IC", Descrizione = "Incassi" });
            }
            ListaTipoInvio = new ObservableCollection<Tabelle>();
            {
                ListaTipoInvio.Add(new Tabelle { Codice = "T", Descrizione = "Test" });
                ListaTipoInvio.Add(new Tabelle { Codice = "D", Descrizione = "Definitivo" });
            }
            // The weekday list starts with an empty entry, so the day ids run 0 to 6 from the
            // second item on; position in the list is therefore id + 1 (id 0 sits at index 1).
            GiorniSettimana = new ObservableCollection<Tabelle>();
            GiorniSettimana.Add(new Tabelle());
            // The loop variable conta hides the private field behind the Conta property, so this
            // loop does not change the document count.
            for (int conta = 0; conta < 7; conta++)
            {
                GiorniSettimana.Add(new Tabelle { Id = conta, Descrizione = InfoGlobali.GiornoSettimana(conta) });
            }
            #endregion

            // LetturaTabelle runs after all the fixed lists above are built and before the filter
            // defaults are set.
            LetturaTabelle();

            // The default start date is January 1 of the year after the last warehouse closing;
            // for example a last closing in 2022 gives 1/1/2023. AnnoUltimaChiusura is read with
            // .Value, so a null closing year throws here.
            DallaDataFiltro = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            // For licences "147" and "176", or when the warehouse is set to show movements from
            // today, the start date becomes yesterday instead; in debug mode the closing-year date
            // is always kept.
            if ((InfoGlobali.LicenzaUso == "147"
                || InfoGlobali.LicenzaUso == "176"
                || DGMagazzino.swVisualizzazioneMovimentoDaOggi.GetValueOrDefault())
                && !InfoGlobali.ModalitaDebug)
                DallaDataFiltro = DateTime.Today.AddDays(-1);
            DalNumeroFiltro = 1;
            // The upper number bound 9999999999 is above int.MaxValue, so AlNumeroFiltro must have
            // a type wider than int.
            AlNumeroFiltro = 9999999999;
            TipoRichiestaFiltro = null;
            DocumentiSospesiFiltro = false;
            this.swBarcode = false;


            // The section number starts at 1; the section field is shown only when sections are in
            // use and the visibility level is 9, and hidden in every other case.
            MovimentoSezionale = 1;
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;

            swSplitPayment = false;

            swDocumentiFirmati = false;

            swNonFatturare = false;
            // swGiaFatturato is nullable; null stands for a third, neutral state, as opposed to
            // false, which the other flags here use.
            swGiaFatturato = null;
            swFeNoninviate = false;

            DescrizioneRigo = string.Empty;

            #region "Istanziamento classe di gestione lista articoli supplementari"

            // The extra-article search helper is created last, after all the lookup lists and
            // filters above are set.
            Cra = new ControlloRicercaArticoli();

            #endregion

        }


    }
}
