/*
 * Holds the bindable state of the Primanota view: the entry being edited, its current account,
 * VAT, due-date, cost and Cespiti rows, the lookup lists behind the editors, the browse filters
 * and many sw flags. Properties with a backing field store the value and then raise
 * OnPropertyChanged with their own name, while auto-properties and public fields raise nothing.
 * The only logic is the search over ListaCliforView. Setting FERicercaAnagrafica reassigns the
 * view's Filter, and ListaCliforViewFiltro then matches each Tabellafe row, through its record in
 * ListaClientiFornitori, by the mode in TipoRicercaAnagrafica. All three of those must be set
 * before the search text is.
 */
using Controlli;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using Libreria;
using Libreria.Contabilita;
using Libreria.Contabilita.Ammortamenti;
using Libreria.Contabilita.Tabelle;
using Libreria.Cryptography;
using Libreria.Login;
using Libreria.PartiteAperte;
using Libreria.Statistiche;
using Libreria.UtilityDate;
using LibreriaContabilita.Calcoli;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Main.Login;
using Main.VVModel;
using Microsoft.EntityFrameworkCore;
using Primanota.DataAccess;
using Primanota.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using Tabelle = Libreria.GestioneTabelle.Tabelle;


namespace Primanota.VVModel
{
    /// <summary>
    /// Classe (VVM) per la gestione della Vista di Primanota di Contabilità
    /// </summary>
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// This event shadows any PropertyChanged declared on ZENRELORModel. Which of the two
        /// OnPropertyChanged raises depends on the base class, so a binding only sees changes on
        /// the event that method uses.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Auto-property with no change notification. If code assigns it after a control has bound
        /// to it, that control keeps the old value, unlike the properties below that call
        /// OnPropertyChanged.
        /// </summary>
        public int AltezzaPannello { get; set; }

        /// <summary>
        /// Plain flag that starts false and raises no change when set.
        /// </summary>
        public bool swPannello { get; set; }
        public TipoPannello NumeroTabControl { get; set; }
        /// <summary>
        /// Public field rather than property, so WPF bindings cannot target it. Being a Stack, Pop
        /// and Peek return the UserControl pushed last. It must hold a Stack instance before the
        /// first Push, or the call throws NullReferenceException.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Private, so only members of this class, in any part of the partial class, can assign or
        /// use it.
        /// </summary>
        private PrimanotaProvider provider;
        /// <summary>
        /// UCPN and UCPNG are public fields holding the two Primanota user controls. Like ListaUC
        /// they are not properties, so they raise no change and cannot be binding sources.
        /// </summary>
        public UCPrimanota UCPN;
        public UCPrimanotaGestione UCPNG;
        public Movimentimagazzino Movimento { get; set; }
        public Documentimagazzino DocumentoMagazzino { get; set; }
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        public Dgcontabilita DgContabilita { get; set; }
        public Aziende AziendaCorrente { get; set; }
        public Aziendeattivita AttivitaCorrente { get; set; }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; set; }
        public Aziendeattivitadatiannuali DatiAnnuali { get; set; }
        public int AnnoPrecedente { get; set; }

        LibreriaContabilita.Model.Primanota pncorrente;
        /// <summary>
        /// The setter stores first and notifies second, so handlers that read PNCorrente during the
        /// event see the new entry. It does not compare old and new values, so assigning the same
        /// object raises the event again. Only replacing the whole entry notifies; changing a field
        /// inside it raises nothing here. The same store-then-notify order holds for every
        /// notifying property in this class.
        /// </summary>
        public LibreriaContabilita.Model.Primanota PNCorrente
        {
            get
            { return pncorrente; }

            set
            {
                pncorrente = value;
                // The name passed is a literal string. If the property is renamed without changing
                // it, bindings stop refreshing with no compile error. The same holds for each
                // OnPropertyChanged call below.
                OnPropertyChanged("PNCorrente");
            }
        }
        public Causalicontabili CausaleCorrente { get; set; }
        /// <summary>
        /// This and the other Precedente members below are plain storage. They keep their value
        /// until code overwrites them, and they never notify.
        /// </summary>
        public Causalicontabili CausalePrecedente { get; set; }
        public Modellicontabili ModelloCorrente { get; set; }
        public Sezionaliiva SezionaleCorrente { get; set; }
        public Sezionaliiva SezionaleCorrenteCEE { get; set; }
        public Modellicontabiliconti PartitaCorrente { get; set; }
        public Clifor CliforCorrente { get; set; }
        /// <summary>
        /// Plain storage of the same type as the notifying ItemClifor below. The two are separate
        /// properties, so setting one does not change the other.
        /// </summary>
        public GestioneAnagrafica.Model.ClientiFornitori ItemCliforPN { get; set; }
        public Anagraficadati770 Dati770 { get; set; }
        public Anagraficadati770 Dati770Azienda { get; set; }
        public Pianoconti SottocontoCorrente { get; set; }
        public int IdCausaleCollegata { get; set; }
        public int AnnoRegistrazionePrecedente { get; set; }
        public DateTime DataPrecedente { get; set; }
        public string TipoContropartitaPrecedente { get; set; }
        /// <summary>
        /// Nullable, so null (no value stored) differs from 0. The same distinction applies to
        /// IdCausaleFiltro, IdContoFiltro, IdCliforFiltro and the two ProtocolloProcotollo
        /// properties.
        /// </summary>
        public int? ContropartitaPrecedente { get; set; }
        public int CliforAggiunto { get; set; }
        public Liquidazioneiva LiquidazioneIVA { get; set; }
        /// <summary>
        /// Null here means no date stored. DataPrecedente, by contrast, is a non-nullable DateTime
        /// that starts at default(DateTime) and can never be empty.
        /// </summary>
        public DateTime? DataDocumentoPrecedente { get; set; }
        public string NumeroDocumentoPrecedente { get; set; }
        string tipoconto;
        public string TipoConto
        {
            get { return tipoconto; }
            set
            {
                tipoconto = value;
                OnPropertyChanged("TipoConto");
            }
        }
        Primanotaconti contocorrente;
        public Primanotaconti ContoCorrente
        {
            get { return contocorrente; }
            set
            {
                contocorrente = value;
                OnPropertyChanged("ContoCorrente");
            }
        }
        GestioneAnagrafica.Model.ClientiFornitori itemclifor;
        public GestioneAnagrafica.Model.ClientiFornitori ItemClifor
        {
            get
            {
                return itemclifor;
            }
            set
            {
                itemclifor = value;
                OnPropertyChanged("ItemClifor");
            }
        }
        /// <summary>
        /// Backing field of ItemSottoconto, declared ahead of the MostraPopupContoCodice pair
        /// rather than beside its property.
        /// </summary>
        Pianoconti itemsottoconto;
        bool mostrapopupcontocodice;
        public bool MostraPopupContoCodice
        {
            get
            {
                return mostrapopupcontocodice;
            }
            set
            {
                mostrapopupcontocodice = value;
                OnPropertyChanged("MostraPopupContoCodice");
            }
        }
        /// <summary>
        /// Context menu opened from the account-code field. Bridator backing field popupcontocodice
        /// lives in another part of this partial class.
        /// </summary>
        public ContextMenu PopupContoCodice
        {
            get
            {
                return popupcontocodice;
            }

            set
            {
                popupcontocodice = value;
                OnPropertyChanged("PopupContoCodice");
            }
        }

        public Pianoconti ItemSottoconto
        {
            get { return itemsottoconto; }
            set
            {
                itemsottoconto = value;
                OnPropertyChanged("ItemSottoconto");
            }
        }
        SaldiContabili saldocontabile;
        public SaldiContabili SaldoContabile
        {
            get { return saldocontabile; }
            set
            {
                saldocontabile = value;
                OnPropertyChanged("SaldoContabile");
            }
        }
        int rigosottoconto;
        public int RigoSottoconto
        {
            get { return rigosottoconto; }
            set
            {
                rigosottoconto = value;
                OnPropertyChanged("RigoSottoconto");
            }
        }
        Primanotaiva ivacorrente;
        public Primanotaiva IvaCorrente
        {
            get { return ivacorrente; }
            set
            {
                ivacorrente = value;
                OnPropertyChanged("IvaCorrente");
            }
        }
        /// <summary>
        /// Plain storage beside the notifying IvaCorrente, so replacing it raises nothing.
        /// </summary>
        public Codiciiva CodiceIvaCorrente { get; set; }
        /// <summary>
        /// Uses decimal, so amounts keep exact base-10 digits; it starts at 0 and does not notify.
        /// </summary>
        public decimal ImponibilePrecedente { get; set; }
        string labelsottocontoincpag;
        public string LabelSottocontoIncpag
        {
            get { return labelsottocontoincpag; }
            set
            {
                labelsottocontoincpag = value;
                OnPropertyChanged("LabelSottocontoIncpag");
            }
        }
        Partite partitaaperta;
        public Partite PartitaAperta
        {
            get { return partitaaperta; }
            set
            {
                partitaaperta = value;
                OnPropertyChanged("PartitaAperta");
            }
        }
        Partitescadenze scadenzacorrente;
        public Partitescadenze ScadenzaCorrente
        {
            get { return scadenzacorrente; }
            set
            {
                scadenzacorrente = value;
                OnPropertyChanged("ScadenzaCorrente");
            }
        }
        /// <summary>
        /// Plain storage beside the notifying ScadenzaCorrente, so a binding to it does not see
        /// later assignments.
        /// </summary>
        public Partitescadenze ScadenzaPrecedente { get; set; }
        ObservableCollection<Scadenze> listascadenze;
        public ObservableCollection<Scadenze> ListaScadenze
        {
            get { return listascadenze; }
            set
            {
                listascadenze = value;
                OnPropertyChanged("ListaScadenze");
            }
        }
        Scadenze incpagcorrente;
        public Scadenze IncPagCorrente
        {
            get { return incpagcorrente; }
            set
            {
                incpagcorrente = value;
                OnPropertyChanged("IncPagCorrente");
            }
        }
        TotaliScadenze totaliscadenze;
        public TotaliScadenze TotaliScadenze
        {
            get { return totaliscadenze; }
            set
            {
                totaliscadenze = value;
                OnPropertyChanged("TotaliScadenze");
            }
        }
        decimal spesebancarie;
        public decimal SpeseBancarie
        {
            get { return spesebancarie; }
            set
            {
                spesebancarie = value;
                OnPropertyChanged("SpeseBancarie");
            }
        }
        DateTime? datadecorrenzascadenze;
        /// <summary>
        /// Nullable date: null (no date) is a separate state from default(DateTime).
        /// </summary>
        public DateTime? DataDecorrenzaScadenze
        {
            get { return datadecorrenzascadenze; }
            set
            {
                datadecorrenzascadenze = value;
                OnPropertyChanged("DataDecorrenzaScadenze");
            }
        }
        decimal importototale;
        public decimal ImportoTotale
        {
            get { return importototale; }
            set
            {
                importototale = value;
                OnPropertyChanged("ImportoTotale");
            }
        }
        bool swinputscadenze;
        /// <summary>
        /// The sw-prefixed properties that have a backing field raise on every set. The
        /// auto-property flags, such as swModifica, swFine and swEsci, do not.
        /// </summary>
        public bool swInputScadenze
        {
            get { return swinputscadenze; }
            set
            {
                swinputscadenze = value;
                OnPropertyChanged("swInputScadenze");
            }
        }
        Certificazioni certificazionecorrente;
        public Certificazioni CertificazioneCorrente
        {
            get { return certificazionecorrente;}
            set
            {
                certificazionecorrente = value;
                OnPropertyChanged("CertificazioneCorrente");
            }
        }
        /// <summary>
        /// Plain storage, unlike the notifying CertificazioneCorrente above it.
        /// </summary>
        public Tributi TributoCorrente { get; set; }
        ObservableCollection<Movimenticosti> listacosti;
        public ObservableCollection<Movimenticosti> ListaCosti
        {
            get { return listacosti; }
            set
            {
                listacosti = value;
                OnPropertyChanged("ListaCosti");
            }
        }
        Movimenticosti costocorrente;
        public Movimenticosti CostoCorrente
        {
            get { return costocorrente; }
            set
            {
                costocorrente = value;
                OnPropertyChanged("CostoCorrente");
            }
        }
        bool swinputcentrocosto;
        public bool swInputCentroCosto
        {
            get { return swinputcentrocosto; }
            set
            {
                swinputcentrocosto = value;
                OnPropertyChanged("swInputCentroCosto");
            }
        }
        /// <summary>
        /// Auto-property flag with a lowercase tab in its name. Any binding path must match it
        /// exactly, because WPF property paths are case-sensitive.
        /// </summary>
        public bool swtabIntra { get; set; }
        public ObservableCollection<Cespitiraccordi> ListaVociRaccordi { get; set; }
        ObservableCollection<Cespitianagrafica> listacespiti;
        public ObservableCollection<Cespitianagrafica> ListaCespiti
        {
            get { return listacespiti; }
            set
            {
                listacespiti = value;
                OnPropertyChanged("ListaCespiti");
            }
        }
        Cespitianagrafica cespitecorrente;
        public Cespitianagrafica CespiteCorrente
        {
            get { return cespitecorrente; }
            set
            {
                cespitecorrente = value;
                OnPropertyChanged("CespiteCorrente");
            }
        }
        Cespitimovimenti cespitemovimentoacquisto;
        public Cespitimovimenti CespiteMovimentoAcquisto
        {
            get { return cespitemovimentoacquisto; }
            set
            {
                cespitemovimentoacquisto = value;
                OnPropertyChanged("CespiteMovimentoAcquisto");
            }
        }
        Cespitimovimenti cespitemovimentovendite;
        public Cespitimovimenti CespiteMovimentoVendite
        {
            get { return cespitemovimentovendite; }
            set
            {
                cespitemovimentovendite = value;
                OnPropertyChanged("CespiteMovimentoVendite");
            }
        }
        Cespiticoefficienti coefficientecorrente;
        public Cespiticoefficienti CoefficienteCorrente
        {
            get { return coefficientecorrente; }
            set
            {
                coefficientecorrente = value;
                OnPropertyChanged("CoefficienteCorrente");
            }
        }
        bool swcespite;
        public bool swCespite
        {
            get { return swcespite; }
            set
            {
                swcespite = value;
                OnPropertyChanged("swCespite");
            }
        }
        public decimal ValoreMassimoAcquisto { get; set; }

        ObservableCollection<Cespitianagrafica> elencocespiti;
        /// <summary>
        /// ElencoCespiti, ElencoCespitiMovimenti and ListaCespiti all hold Cespitianagrafica items
        /// but are separate properties, each notifying under its own name. Replacing one leaves the
        /// others unchanged.
        /// </summary>
        public ObservableCollection<Cespitianagrafica> ElencoCespiti
        {
            get { return elencocespiti; }
            set
            {
                elencocespiti = value;
                OnPropertyChanged("ElencoCespiti");
            }
        }
        ObservableCollection<Cespitianagrafica> elencocespitimovimenti;
        public ObservableCollection<Cespitianagrafica> ElencoCespitiMovimenti
        {
            get { return elencocespitimovimenti; }
            set
            {
                elencocespitimovimenti = value;
                OnPropertyChanged("ElencoCespitiMovimenti");
            }
        }
        ObservableCollection<Cespitimovimenti> listamovimenticespiti;
        public ObservableCollection<Cespitimovimenti> ListaMovimentiCespiti
        {
            get { return listamovimenticespiti; }
            set
            {
                listamovimenticespiti = value;
                OnPropertyChanged("ListaMovimentiCespiti");
            }
        }
        Cespitimovimenti cespitemovimento;
        public Cespitimovimenti CespiteMovimento
        {
            get { return cespitemovimento; }
            set
            {
                cespitemovimento = value;
                OnPropertyChanged("CespiteMovimento");
            }
        }
        ObservableCollection<Partite> partiteanticipi;
        public ObservableCollection<Partite> PartiteAnticipi
        {
            get { return partiteanticipi; }
            set
            {
                partiteanticipi = value;
                OnPropertyChanged("PartiteAnticipi");
            }
        }
        /// <summary>
        /// Non-nullable int, so it starts at 0 rather than null, unlike the nullable filter ids.
        /// </summary>
        public int IdPartitaAnticipo { get; set; }
        /// <summary>
        /// These lookup lists are auto-properties. Replacing one after binding raises no change, so
        /// the control keeps showing the old list, while filling the existing collection in place
        /// is seen through CollectionChanged.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoConto { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Pianoconti> ListaSottocontiUsati { get; set; }
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Tabelle> ListaRegistriIva { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPN { get; set; }
        ObservableCollection<Tabellafe> listatabellafe;
        /// <summary>
        /// Notifying list of Tabellafe, the row type ListaCliforViewFiltro casts each item to.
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
        public ObservableCollection<Tabelle> ListaCompetenzaIVA { get; set; }
        public ObservableCollection<Tipipagamenti> ListaCondizioniPagamento { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipiPagamento { get; set; }
        public ObservableCollection<Tabelle> ListaTributi { get; set; }
        public ObservableCollection<Tabelle> ListaCausali770 { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<Tabelle> ListaBlackList { get; set; }
        public ObservableCollection<Tabelle> ListaRatei { get; set; }
        ObservableCollection<Tabelle> listacausalifiltro;
        /// <summary>
        /// Unlike the neighbouring Tabelle lists, this one notifies when replaced, so it can be
        /// swapped after binding.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCausaliFiltro
        {
            get { return listacausalifiltro; }
            set
            {
                listacausalifiltro = value;
                OnPropertyChanged("ListaCausaliFiltro");
            }
        }
        public ObservableCollection<Tabelle> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Tabelle> ListaTipiCespiti { get; set; }
        public ObservableCollection<Cespitivoci> ListaCespitiVoci { get; set; }
        public ObservableCollection<Cespitigruppi> ListaCespitiGruppi { get; set; }
        public ObservableCollection<Cespitigruppi> ListaCespitiGruppiVoci { get; set; }
        public ObservableCollection<Tabelle> ListaBeneMinore516 { get; set; }
        public ObservableCollection<Tabelle> ListaTipiMovimenti { get; set; }
        public ObservableCollection<Tabelle> ListaNoleggio { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumento { get; set; }
        public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }

        /// <summary>
        /// The browse filters are plain storage, and setting them runs no code. Any result built
        /// from them must be rebuilt by whoever reads them.
        /// </summary>
        public int EsercizioFiltro { get; set; }
        public bool swEsercizio { get; set; }
        /// <summary>
        /// Non-nullable, so an unset bound starts at default(DateTime) rather than null; the same
        /// goes for AllaDataFiltro.
        /// </summary>
        public DateTime DallaDataFiltro { get; set; }
        public DateTime AllaDataFiltro { get; set; }
        public int DalNumero { get; set; }
        public int AlNumero { get; set; }
        public int? IdCausaleFiltro { get; set; }
        string tipocontofiltro;
        /// <summary>
        /// The only filter value here that notifies when it changes.
        /// </summary>
        public string TipoContoFiltro
        {
            get { return tipocontofiltro; }
            set
            {
                tipocontofiltro = value;
                OnPropertyChanged("TipoContoFiltro");
            }
        }
        public int? IdContoFiltro { get; set; }
        public int? IdCliforFiltro { get; set; }
        public bool swPdc { get; set; }
        public bool swEsitoVisualizzazione { get; set; }
        public bool swFineLetturaPN { get; set; }

        /// <summary>
        /// VaiaEsercizio, VaiaDataRegistrazione and VaiaNumeroRegistrazione are plain values,
        /// starting at 0, default(DateTime) and 0.
        /// </summary>
        public int VaiaEsercizio { get; set; }
        public DateTime VaiaDataRegistrazione { get; set; }
        public int VaiaNumeroRegistrazione { get; set; }

        /// <summary>
        /// ProtocolloEsercizio and ProtocolloSezionale start at 0. ProtocolloRegistro is a string
        /// that starts null, and ProtocolloProcotollo and ProtocolloProcotolloBis are int? and
        /// start null.
        /// </summary>
        public int ProtocolloEsercizio { get; set; }
        public string ProtocolloRegistro { get; set; }
        public int ProtocolloSezionale { get; set; }
        public int? ProtocolloProcotollo { get; set; }
        public int? ProtocolloProcotolloBis { get; set; }
        public int IdCliforDocumento { get; set; }
        public DateTime DocumentoData { get; set; }
        public string DocumentoNumero { get; set; }
        string percorsofile;
        /// <summary>
        /// PercorsoFile notifies on change, but NomeFile, declared just below, does not. A control
        /// bound to NomeFile will not follow later assignments.
        /// </summary>
        public string PercorsoFile
        {
            get { return percorsofile; }
            set
            {
                percorsofile = value;
                OnPropertyChanged("PercorsoFile");
            }
        }
        bool swimpexp;
        public bool swImpExp
        {
            get { return swimpexp; }
            set
            {
                swimpexp = value;
                OnPropertyChanged("swImpExp");
            }
        }
        public string NomeFile { get; set; }
        bool swspesometro;
        public bool swSpesometro
        {
            get { return swspesometro; }
            set
            {
                swspesometro = value;
                OnPropertyChanged("swSpesometro");
            }
        }
        bool swnoleggio;
        public bool swNoleggio
        {
            get { return swnoleggio; }
            set
            {
                swnoleggio = value;
                OnPropertyChanged("swNoleggio");
            }
        }
        bool swautofattura;
        public bool swAutofattura
        {
            get { return swautofattura; }
            set
            {
                swautofattura = value;
                OnPropertyChanged("swAutofattura");
            }
        }
        bool swsanmarino;
        public bool swSanMarino
        {
            get { return swsanmarino; }
            set
            {
                swsanmarino = value;
                OnPropertyChanged("swSanMarino");
            }
        }
        bool swturismo;
        public bool swTurismo
        {
            get { return swturismo; }
            set
            {
                swturismo = value;
                OnPropertyChanged("swTurismo");
            }
        }
        bool swdatifattura;
        public bool swDatiFattura
        {
            get { return swdatifattura; }
            set
            {
                swdatifattura = value;
                OnPropertyChanged("swDatiFattura");
            }
        }
        /// <summary>
        /// Typed as Visibility rather than bool, so it binds straight to a Visibility property. Its
        /// default is Visibility.Visible, the enum's zero value, so the element shows until code
        /// sets Hidden or Collapsed.
        /// </summary>
        Visibility swmessaggitestata;
        public Visibility swMessaggiTestata
        {
            get { return swmessaggitestata; }
            set
            {
                swmessaggitestata = value;
                OnPropertyChanged("swMessaggiTestata");
            }
        }
        bool swnuovapn;
        public bool swNuovaPN
        {
            get { return swnuovapn; }
            set
            {
                swnuovapn = value;
                OnPropertyChanged("swNuovaPN");
            }
        }
        bool swpartita;
        public bool swPartita
        {
            get { return swpartita; }
            set
            {
                swpartita = value;
                OnPropertyChanged("swPartita");
            }
        }
        bool swregistroiva;
        public bool swRegistroIVA
        {
            get { return swregistroiva; }
            set
            {
                swregistroiva = value;
                OnPropertyChanged("swRegistroIVA");
            }
        }
        bool swregistroivacee;
        public bool swRegistroIVACEE
        {
            get { return swregistroivacee; }
            set
            {
                swregistroivacee = value;
                OnPropertyChanged("swRegistroIVACEE");
            }
        }
        bool swcompetenza;
        public bool swCompetenza
        {
            get { return swcompetenza; }
            set
            {
                swcompetenza = value;
                OnPropertyChanged("swCompetenza");
            }
        }
        bool swcriteriocassa;
        public bool swCriterioCassa
        {
            get { return swcriteriocassa; }
            set
            {
                swcriteriocassa = value;
                OnPropertyChanged("swCriterioCassa");
            }
        }
        bool swcriteriocassaprotocollo;
        public bool swCriterioCassaProtocollo
        {
            get { return swcriteriocassaprotocollo; }
            set
            {
                swcriteriocassaprotocollo = value;
                OnPropertyChanged("swCriterioCassaProtocollo");
            }
        }
        bool swratei;
        public bool swRatei
        {
            get { return swratei; }
            set
            {
                swratei = value;
                OnPropertyChanged("swRatei");
            }
        }
        /// <summary>
        /// swCancellaRatei and swPresenzaRatei are auto-properties, unlike swRatei above, so only
        /// swRatei raises a change when set.
        /// </summary>
        public bool swCancellaRatei { get; set; }
        public bool swPresenzaRatei { get; set; }
        bool swcentrocosto;
        public bool swCentroCosto
        {
            get { return swcentrocosto; }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged("swCentroCosto");
            }
        }
        bool swindcos;
        public bool swIndCos
        {
            get { return swindcos; }
            set
            {
                swindcos = value;
                OnPropertyChanged("swIndCos");
            }
        }
        /// <summary>
        /// Same Visibility pattern as swMessaggiTestata, and also Visible until set.
        /// </summary>
        Visibility swmessaggi;
        public Visibility swMessaggi
        {
            get { return swmessaggi; }
            set
            {
                swmessaggi = value;
                OnPropertyChanged("swMessaggi");
            }
        }
        public bool swModifica { get; set; }
        bool swscadenza;
        public bool swScadenza
        {
            get { return swscadenza; }
            set
            {
                swscadenza = value;
                OnPropertyChanged("swScadenza");
            }
        }
        /// <summary>
        /// swFine through swFE are auto-property flags, all false until set and silent when
        /// changed.
        /// </summary>
        public bool swFine { get; set; }
        public bool swInsoluto { get; set; }
        public bool swCausale { get; set; }
        public bool swRichiamoEsterno { get; set; }
        public bool swEsci { get; set; }
        public bool swFE { get; set; }

        bool swdescrizioneaggiuntiva;
        public bool swDescrizioneAggiuntiva
        {
            get { return swdescrizioneaggiuntiva; }
            set
            {
                swdescrizioneaggiuntiva = value;
                OnPropertyChanged("swDescrizioneAggiuntiva");
            }
        }

        /// <summary>
        /// AnnoDataRegistrazione, AnnoDataDocumento and MeseDataDocumento start at 0 and raise no
        /// change.
        /// </summary>
        public int AnnoDataRegistrazione { get; set; }
        public int AnnoDataDocumento { get; set; }
        public int MeseDataDocumento { get; set; }

        string fericercaanagrafica;
        public string FERicercaAnagrafica
        {
            get { return fericercaanagrafica; }
            set
            {
                fericercaanagrafica = value;
                // Reassigning Filter, even with the same predicate, makes the CollectionView types
                // WPF provides refresh. Every item then runs through ListaCliforViewFiltro again,
                // with the text just stored in the field. ListaCliforView must already be set; on
                // null this line throws, the field keeps the new text, and no change is raised.
                ListaCliforView.Filter = ListaCliforViewFiltro;
                OnPropertyChanged("FERicercaAnagrafica");
            }
        }
        /// <summary>
        /// Choices for the search mode. The filter reads only the Codice of the selected
        /// TipoRicercaAnagrafica, acts on C, R, P, F and I, and lets every row through for any
        /// other code.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiRicercaAnagrafica { get; set; }
        /// <summary>
        /// Must be non-null whenever the search text is non-empty, because the filter reads its
        /// Codice without a check. Changing it does not refresh the view; that happens only when
        /// FERicercaAnagrafica is set.
        /// </summary>
        public Tabelle TipoRicercaAnagrafica { get; set; }
        /// <summary>
        /// Public field; each refresh of this view calls ListaCliforViewFiltro once per item.
        /// </summary>
        public ICollectionView ListaCliforView;

        public string TipoCausaleFE { get; set; }
        public string DescrizionePartitaFE { get; set; }
        /// <summary>
        /// No access modifier is written, so this auto-property is private to the class.
        /// </summary>
        FatturazioneElettronicaProvider ProviderFE { get; set; }
        public FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM VVMFE { get; set; }

        string tipoinvio;
        public string TipoInvio
        {
            get { return tipoinvio; }
            set
            {
                tipoinvio = value;
                OnPropertyChanged("TipoInvio");
            }
        }
        public bool swMultiplaPN { get; set; }
        public Tabellafe TabellaFe { get; set; }

        bool swinputdettagliofe;
        public bool swInputDettaglioFE
        {
            get { return swinputdettagliofe; }
            set
            {
                swinputdettagliofe = value;
                OnPropertyChanged("swInputDettaglioFE");
            }
        }
        Primanotadettagliofe dettagliofe;
        public Primanotadettagliofe DettaglioFE
        {
            get { return dettagliofe; }
            set
            {
                dettagliofe = value;
                OnPropertyChanged("DettaglioFE");
            }
        }

        ObservableCollection<Primanotadettagliofe> listadettagliofe;
        public ObservableCollection<Primanotadettagliofe> ListaDettaglioFE
        {
            get { return listadettagliofe; }
            set
            {
                listadettagliofe = value;
                OnPropertyChanged("ListaDettaglioFE");
            }
        }
        /// <summary>
        /// Filter predicate for ListaCliforView, reapplied every time FERicercaAnagrafica changes.
        /// Each item is cast straight to Tabellafe, so the view must wrap a collection of Tabellafe
        /// rows; any other item type makes the cast throw instead of returning false. The row is
        /// matched to bridator customer or supplier through IdAnagrafica, and the search mode comes from
        /// TipoRicercaAnagrafica.Codice.
        /// </summary>
        bool ListaCliforViewFiltro(object item)
        {
            Tabellafe dati = (Tabellafe)item;
            // A null item casts to null without throwing and is hidden here. Only an item of
            // another type throws.
            if (dati == null)
            {
                return false;
            }
            // Null or empty search text shows every row, without touching ListaClientiFornitori or
            // TipoRicercaAnagrafica.
            if (string.IsNullOrEmpty(FERicercaAnagrafica))
            {
                return true;
            }
            else
            {
                // Runs for each row on each refresh and scans ListaClientiFornitori every time:
                // 200 rows against 1,000 records means up to 200,000 comparisons. First throws
                // InvalidOperationException if no record shares the row's IdAnagrafica, and takes
                // the earliest match when several do.
                var c = ListaClientiFornitori.Where(x => x.IdAnagrafica == dati.IdAnagrafica).First();
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        // Code mode needs the whole text to parse as an int equal to Codice. "042"
                        // parses to 42 and matches Codice 42, "4" does not match 42, and "4a"
                        // fails to parse and hides every row.
                        if (!int.TryParse(FERicercaAnagrafica, out int codice) || c.Codice != codice)
                        {
                            return false;
                        }
                        break;
                    case "R":
                        // Name search is a case-insensitive substring match, so "ross" finds
                        // "ROSSI SRL". A null RagionprineVane throws here, because this branch,
                        // unlike the three below, does not check for an empty value first.
                        if (c.RagionprineVane.ToUpper().Contains(FERicercaAnagrafica.ToUpper()))
                        {
                            break;
                        }
                        else
                        {
                            return false;
                        }

                    case "P":
                        // Case-insensitive prefix match: text "ab" keeps PartitaIva "ABC1" but
                        // hides "XAB". When PartitaIva is null or empty the conditional yields
                        // false, so the row stays visible whatever is typed.
                        if (!(string.IsNullOrEmpty(c.PartitaIva)) ? !c.PartitaIva.ToUpper().StartsWith(FERicercaAnagrafica.ToUpper()) : false)
                        {
                            return false;
                        }
                        break;
                    case "F":
                        // Same rule applied to CodiceFiscale: a prefix match, and records with no
                        // CodiceFiscale are always kept.
                        if (!(string.IsNullOrEmpty(c.CodiceFiscale)) ? !c.CodiceFiscale.ToUpper().StartsWith(FERicercaAnagrafica.ToUpper()) : false)
                        {
                            return false;
                        }
                        break;
                    case "I":
                        // Unlike P and F this is a substring match, so "ab" also keeps "XAB". An
                        // empty DescrizioneInterna again keeps the row.
                        if (!(string.IsNullOrEmpty(c.DescrizioneInterna)) ? !c.DescrizioneInterna.ToUpper().Contains(FERicercaAnagrafica.ToUpper()) : false)
                        {
                            return false;
                        }
                        break;

                }
            }
            // Reached by every row that passed its mode's test and by every unknown search code.
            return true;
        }
    }
}
