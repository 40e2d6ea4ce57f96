/*
 * Reconciles one year's VAT-register totals against cash movements and open items, for sales and
 * for purchases, and exposes every figure as a bindable property. CalcolaVendite loads the year's
 * journal entries into ListaPn and ListaPnIVA. A background worker then runs
 * CalcoloSospesiVendite, CalcoloVendite, CalcoloIncassi and CalcoloNCE in that order, and the last
 * three share and adjust ListaPartiteSospese and ElencoFTSospese. QuadraturaVendite subtracts
 * collections, open amounts and credit notes from sales and colours the result. The purchase
 * methods read ListaPn, so they need CalcolaVendite to have run, and each ends by recomputing
 * QuadraturaAcquisti.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using QuadraIvaCassa.DataAccess;
using QuadraIvaCassa.Model;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using static Libreria.PartiteAperte;

namespace QuadraIvaCassa.VVModel
{
    /// <summary>
    /// Each scalar setter raises PropertyChanged with its own name, so bound controls refresh when
    /// a calculation assigns it. Auto-properties such as ListaPn, ListaSospesi and
    /// ListaPartiteSospese raise nothing when they are replaced, so a view bound to them does not
    /// see the new collection.
    /// </summary>
    public class QuadraIvaCassaVVM : INotifyPropertyChanged
    {
        public Dgcontabilita DgContabilita { get; set; }
        /// <summary>
        /// Set only by ImpostaAzienda. It stays null when no company id is held in InfoGlobali, and
        /// the constructor dereferences it right after ImpostaAzienda runs.
        /// </summary>
        public Model.Aziende? AziendaCorrente { get; set; }
        /// <summary>
        /// Source of the VAT sections, activities, the company record, the collections of a
        /// customer account (LeggiIncassi) and the credit-note-to-invoice links (LeggiAnnoNC) that
        /// the calculations read.
        /// </summary>
        QuadraIvaCassaProvider provider;
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// The year every calculation filters on. A non-zero value also recomputes DataInizio and
        /// DataFine through CalcoloPeriodo. Setting 0 still notifies, but both dates keep their
        /// previous values.
        /// </summary>
        public int Esercizio
        {
            get
            {
                return esercizio;
            }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
                if (value != 0)
                    CalcoloPeriodo();
            }
        }
        private int esercizio;
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        private DateTime datainizio;
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        private DateTime datafine;
        /// <summary>
        /// All journal entries dated in Esercizio, loaded by CalcolaVendite. The purchase methods
        /// filter this list by register "A", so they fail with a null reference if it has not been
        /// loaded yet.
        /// </summary>
        public ObservableCollection<Primanota> ListaPn { get; set; }
        /// <summary>
        /// The subset of ListaPn on register "V". Every sales calculation filters it further by its
        /// own section number.
        /// </summary>
        public ObservableCollection<Primanota> ListaPnIVA { get; set; }
        /// <summary>
        /// Sales documents still partly or fully unpaid at year end, each with its open gross
        /// amount in Saldo. CalcoloSospesiVendite builds the list, and CalcoloIncassi reads it to
        /// net positive open items.
        /// </summary>
        public ObservableCollection<Sospesi> ListaSospesi { get; set; }
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Sezionaliiva> ListaSezionaliIva { get; set; }
        /// <summary>
        /// Loaded once in the constructor. CalcolaVendite uses only the first activity and that
        /// activity's row for Esercizio.
        /// </summary>
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; set; }
        public Aziendeattivita AttivitaCorrente { get; set; }
        public Aziendeattivitadatiannuali AttivitaDatiAnnuali { get; set; }
        /// <summary>
        /// Periodic liquidation rows of the year, limited to Mese below 13. CalcoloVendite adds the
        /// signed taxable of each qualifying entry to VP2Calcolato of the row for that entry's
        /// period.
        /// </summary>
        public ObservableCollection<Liquidazioneiva> ListaLiquidazioniIva
        {
            get
            {
                return listaliquidazioniiva;
            }
            set
            {
                listaliquidazioniiva = value;
                OnPropertyChanged("ListaLiquidazioniIva");
            }
        }
        private ObservableCollection<Liquidazioneiva> listaliquidazioniiva;
        /// <summary>
        /// One row per sales entry with its signed open balance. CalcoloVendite creates the list,
        /// CalcoloIncassi and CalcoloNCE reduce the balances, and CalcoloNCE finally drops
        /// near-zero rows. It is null until CalcoloVendite has run.
        /// </summary>
        public ObservableCollection<PartiteSospese> ListaPartiteSospese { get; set; }
        /// <summary>
        /// An entry counts in a calculation only when its SezionaleIVA equals the section number
        /// set in this property or its siblings (SezionaleVendite, SezionaleNCE,
        /// SezionalePagamenti, SezionaleAcquisti, SezionaleNCA).
        /// </summary>
        public int SezionaleIncassi
        {
            get
            {
                return sezionaleincassi;
            }
            set
            {
                sezionaleincassi = value;
                OnPropertyChanged("SezionaleIncassi");
            }
        }
        private int sezionaleincassi;
        /// <summary>
        /// "Attuale" holds the amounts of documents dated in Esercizio, and "Precedente" holds
        /// those dated in the year before. CalcoloIncassi leaves documents of any other year out of
        /// both.
        /// </summary>
        public decimal ImponibileAttualeIncassi
        {
            get
            {
                return imponibileattualeincassi;
            }
            set
            {
                imponibileattualeincassi = value;
                OnPropertyChanged("ImponibileAttualeIncassi");
            }
        }
        private decimal imponibileattualeincassi;
        public decimal ImponibilePrecedenteIncassi
        {
            get
            {
                return imponibileprecedenteincassi;
            }
            set
            {
                imponibileprecedenteincassi = value;
                OnPropertyChanged("ImponibilePrecedenteIncassi");
            }
        }
        private decimal imponibileprecedenteincassi;
        public decimal ImpostaAttualeIncassi
        {
            get
            {
                return impostaattualeincassi;
            }
            set
            {
                impostaattualeincassi = value;
                OnPropertyChanged("ImpostaAttualeIncassi");
            }
        }
        private decimal impostaattualeincassi;
        public decimal ImpostaPrecedenteIncassi
        {
            get
            {
                return impostaprecedenteincassi;
            }
            set
            {
                impostaprecedenteincassi = value;
                OnPropertyChanged("ImpostaPrecedenteIncassi");
            }
        }
        private decimal impostaprecedenteincassi;
        /// <summary>
        /// Set at the end of CalcoloIncassi as the sum of the current-year and previous-year
        /// amounts. TotaleIncassi then adds the taxable and tax totals together.
        /// </summary>
        public decimal ImponibileTotaleIncassi
        {
            get
            {
                return imponibiletotaleincassi;
            }
            set
            {
                imponibiletotaleincassi = value;
                OnPropertyChanged("ImponibileTotaleIncassi");
            }
        }
        private decimal imponibiletotaleincassi;
        public decimal ImpostaTotaleIncassi
        {
            get
            {
                return impostatotaleincassi;
            }
            set
            {
                impostatotaleincassi = value;
                OnPropertyChanged("ImpostaTotaleIncassi");
            }
        }
        private decimal impostatotaleincassi;
        public decimal TotaleIncassi
        {
            get
            {
                return totaleincassi;
            }
            set
            {
                totaleincassi = value;
                OnPropertyChanged("TotaleIncassi");
            }
        }
        private decimal totaleincassi;
        public int SezionaleVendite
        {
            get
            {
                return sezionalevendite;
            }
            set
            {
                sezionalevendite = value;
                OnPropertyChanged("SezionaleVendite");
            }
        }
        private int sezionalevendite;
        /// <summary>
        /// Signed sum over the sales section. Credit-note causals subtract, and entries whose sign
        /// resolves to zero add nothing (see the Segno rules in CalcoloVendite).
        /// </summary>
        public decimal ImponibileVendite
        {
            get
            {
                return imponibilevendite;
            }
            set
            {
                imponibilevendite = value;
                OnPropertyChanged("ImponibileVendite");
            }
        }
        private decimal imponibilevendite;
        public decimal ImpostaVendite
        {
            get
            {
                return impostavendite;
            }
            set
            {
                impostavendite = value;
                OnPropertyChanged("ImpostaVendite");
            }
        }
        private decimal impostavendite;
        public int SezionaleNCE
        {
            get
            {
                return sezionalence;
            }
            set
            {
                sezionalence = value;
                OnPropertyChanged("SezionaleNCE");
            }
        }
        private int sezionalence;
        /// <summary>
        /// Split by the year of the invoice that each credit note refers to, not by the note's own
        /// date. Links to invoices older than the year before reach neither figure.
        /// </summary>
        public decimal ImponibileAttualeNCE
        {
            get
            {
                return imponibileattualence;
            }
            set
            {
                imponibileattualence = value;
                OnPropertyChanged("ImponibileAttualeNCE");
            }
        }
        private decimal imponibileattualence;
        public decimal ImponibilePrecedenteNCE
        {
            get
            {
                return imponibileprecedentence;
            }
            set
            {
                imponibileprecedentence = value;
                OnPropertyChanged("ImponibilePrecedenteNCE");
            }
        }
        private decimal imponibileprecedentence;
        public decimal ImpostaAttualeNCE
        {
            get
            {
                return impostaattualence;
            }
            set
            {
                impostaattualence = value;
                OnPropertyChanged("ImpostaAttualeNCE");
            }
        }
        private decimal impostaattualence;
        public decimal ImpostaPrecedenteNCE
        {
            get
            {
                return impostaprecedentence;
            }
            set
            {
                impostaprecedentence = value;
                OnPropertyChanged("ImpostaPrecedenteNCE");
            }
        }
        private decimal impostaprecedentence;
        public decimal ImponibileTotaleNCE
        {
            get
            {
                return imponibiletotalence;
            }
            set
            {
                imponibiletotalence = value;
                OnPropertyChanged("ImponibileTotaleNCE");
            }
        }
        private decimal imponibiletotalence;
        public decimal ImpostaTotaleNCE
        {
            get
            {
                return impostatotalence;
            }
            set
            {
                impostatotalence = value;
                OnPropertyChanged("ImpostaTotaleNCE");
            }
        }
        private decimal impostatotalence;
        public decimal TotaleNCE
        {
            get
            {
                return totalence;
            }
            set
            {
                totalence = value;
                OnPropertyChanged("TotaleNCE");
            }
        }
        private decimal totalence;
        /// <summary>
        /// Working list that CalcoloVendite, CalcoloIncassi and CalcoloNCE each replace with the
        /// links of the entry they are handling. After a run it holds the links of the last entry
        /// processed.
        /// </summary>
        public ObservableCollection<NoteCredito> ListaNCE
        {
            get
            {
                return listance;
            }
            set
            {
                listance = value;
                OnPropertyChanged("ListaNCE");
            }
        }
        private ObservableCollection<NoteCredito> listance;
        /// <summary>
        /// Customer or supplier open items of Esercizio with their instalments, as filtered by
        /// CalcoloSospesiVendite or CalcoloSospesiAcquisti, whichever ran last.
        /// </summary>
        public ObservableCollection<Libreria.PartiteAperte.Partite> ListaPartite
        {
            get
            {
                return listapartite;
            }
            set
            {
                listapartite = value;
                OnPropertyChanged("ListaPartite");
            }
        }
        private ObservableCollection<Libreria.PartiteAperte.Partite> listapartite;
        /// <summary>
        /// Instalments flagged as unpaid (swInsoluta true) on the year's customer open items. They
        /// are listed here and left out of the open-amount totals.
        /// </summary>
        public ObservableCollection<Model.InsolutiV> ListaInsolutiV
        {
            get
            {
                return listainsolutiv;
            }
            set
            {
                listainsolutiv = value;
                OnPropertyChanged("ListaInsolutiV");
            }
        }
        private ObservableCollection<InsolutiV> listainsolutiv;
        /// <summary>
        /// Taxable and tax still to be collected at year end on sales documents of Esercizio. When
        /// an invoice is partly paid, these are prorated per VAT line.
        /// </summary>
        public decimal ImponibileSospesiVendite
        {
            get
            {
                return imponibilesospesivendite;
            }
            set
            {
                imponibilesospesivendite = value;
                OnPropertyChanged("ImponibileSospesiVendite");
            }
        }
        private decimal imponibilesospesivendite;
        public decimal ImpostaSospesiVendite
        {
            get
            {
                return impostasospesivendite;
            }
            set
            {
                impostasospesivendite = value;
                OnPropertyChanged("ImpostaSospesiVendite");
            }
        }
        private decimal impostasospesivendite;
        /// <summary>
        /// Both balance routines write to this shared result. QuadraturaVendite and
        /// QuadraturaAcquisti each overwrite it, so it shows whichever side ran last.
        /// </summary>
        public decimal QuadraturaImponibile
        {
            get
            {
                return quadraturaimponibile;
            }
            set
            {
                quadraturaimponibile = value;
                OnPropertyChanged("QuadraturaImponibile");
            }
        }
        private decimal quadraturaimponibile;
        public decimal QuadraturaImposta
        {
            get
            {
                return quadraturaimposta;
            }
            set
            {
                quadraturaimposta = value;
                OnPropertyChanged("QuadraturaImposta");
            }
        }
        private decimal quadraturaimposta;
        /// <summary>
        /// One row per sales document, with the taxable invoiced (ImportoDocumento), the taxable
        /// collected (ImportoIncassato) and Saldo = ImportoDocumento - ImportoIncassato. Rows are
        /// keyed by document date and number, and CalcolaVendite resets the list.
        /// </summary>
        public ObservableCollection<FTSospese> ElencoFTSospese
        {
            get
            {
                return elencoftsospese;
            }
            set
            {
                elencoftsospese = value;
                OnPropertyChanged("ElencoFTSospese");
            }
        }
        private ObservableCollection<FTSospese> elencoftsospese;
        public int SezionalePagamenti
        {
            get
            {
                return sezionalepagamenti;
            }
            set
            {
                sezionalepagamenti = value;
                OnPropertyChanged("SezionalePagamenti");
            }
        }
        private int sezionalepagamenti;
        /// <summary>
        /// The "Ind" figures carry the non-deductible taxable and tax of each VAT line. They are
        /// accumulated alongside the ordinary ones but kept out of TotalePagamenti.
        /// </summary>
        public decimal ImponibileAttualePagamenti
        {
            get
            {
                return imponibileattualepagamenti;
            }
            set
            {
                imponibileattualepagamenti = value;
                OnPropertyChanged("ImponibileAttualePagamenti");
            }
        }
        private decimal imponibileattualepagamenti;
        public decimal ImponibileIndAttualePagamenti
        {
            get
            {
                return imponibileindattualepagamenti;
            }
            set
            {
                imponibileindattualepagamenti = value;
                OnPropertyChanged("ImponibileIndAttualePagamenti");
            }
        }
        private decimal imponibileindattualepagamenti;
        public decimal ImponibilePrecedentePagamenti
        {
            get
            {
                return imponibileprecedentepagamenti;
            }
            set
            {
                imponibileprecedentepagamenti = value;
                OnPropertyChanged("ImponibilePrecedentePagamenti");
            }
        }
        private decimal imponibileprecedentepagamenti;
        public decimal ImponibileIndPrecedentePagamenti
        {
            get
            {
                return imponibileindprecedentepagamenti;
            }
            set
            {
                imponibileindprecedentepagamenti = value;
                OnPropertyChanged("ImponibileIndPrecedentePagamenti");
            }
        }
        private decimal imponibileindprecedentepagamenti;
        public decimal ImpostaAttualePagamenti
        {
            get
            {
                return impostaattualepagamenti;
            }
            set
            {
                impostaattualepagamenti = value;
                OnPropertyChanged("ImpostaAttualePagamenti");
            }
        }
        private decimal impostaattualepagamenti;
        public decimal ImpostaIndAttualePagamenti
        {
            get
            {
                return impostaindattualepagamenti;
            }
            set
            {
                impostaindattualepagamenti = value;
                OnPropertyChanged("ImpostaIndAttualePagamenti");
            }
        }
        private decimal impostaindattualepagamenti;
        public decimal ImpostaPrecedentePagamenti
        {
            get
            {
                return impostaprecedentepagamenti;
            }
            set
            {
                impostaprecedentepagamenti = value;
                OnPropertyChanged("ImpostaPrecedentePagamenti");
            }
        }
        private decimal impostaprecedentepagamenti;
        public decimal ImpostaIndPrecedentePagamenti
        {
            get
            {
                return impostaindprecedentepagamenti;
            }
            set
            {
                impostaindprecedentepagamenti = value;
                OnPropertyChanged("ImpostaIndPrecedentePagamenti");
            }
        }
        private decimal impostaindprecedentepagamenti;
        public decimal ImponibileTotalePagamenti
        {
            get
            {
                return imponibiletotalepagamenti;
            }
            set
            {
                imponibiletotalepagamenti = value;
                OnPropertyChanged("ImponibileTotalePagamenti");
            }
        }
        private decimal imponibiletotalepagamenti;
        public decimal ImponibileIndTotalePagamenti
        {
            get
            {
                return imponibileindtotalepagamenti;
            }
            set
            {
                imponibileindtotalepagamenti = value;
                OnPropertyChanged("ImponibileIndTotalePagamenti");
            }
        }
        private decimal imponibileindtotalepagamenti;
        public decimal ImpostaTotalePagamenti
        {
            get
            {
                return impostatotalepagamenti;
            }
            set
            {
                impostatotalepagamenti = value;
                OnPropertyChanged("ImpostaTotalePagamenti");
            }
        }
        private decimal impostatotalepagamenti;
        public decimal ImpostaIndTotalePagamenti
        {
            get
            {
                return impostaindtotalepagamenti;
            }
            set
            {
                impostaindtotalepagamenti = value;
                OnPropertyChanged("ImpostaIndTotalePagamenti");
            }
        }
        private decimal impostaindtotalepagamenti;
        public decimal TotalePagamenti
        {
            get
            {
                return totalepagamenti;
            }
            set
            {
                totalepagamenti = value;
                OnPropertyChanged("TotalePagamenti");
            }
        }
        private decimal totalepagamenti;
        public int SezionaleAcquisti
        {
            get
            {
                return sezionaleacquisti;
            }
            set
            {
                sezionaleacquisti = value;
                OnPropertyChanged("SezionaleAcquisti");
            }
        }
        private int sezionaleacquisti;
        /// <summary>
        /// Signed sums over the purchase section, using the same sign rules as sales without the
        /// section and simplified-causal overrides.
        /// </summary>
        public decimal ImponibileAcquisti
        {
            get
            {
                return imponibileacquisti;
            }
            set
            {
                imponibileacquisti = value;
                OnPropertyChanged("ImponibileAcquisti");
            }
        }
        private decimal imponibileacquisti;
        public decimal ImponibileIndAcquisti
        {
            get
            {
                return imponibileindacquisti;
            }
            set
            {
                imponibileindacquisti = value;
                OnPropertyChanged("ImponibileIndAcquisti");
            }
        }
        private decimal imponibileindacquisti;
        public decimal ImpostaAcquisti
        {
            get
            {
                return impostaacquisti;
            }
            set
            {
                impostaacquisti = value;
                OnPropertyChanged("ImpostaAcquisti");
            }
        }
        private decimal impostaacquisti;
        public decimal ImpostaIndAcquisti
        {
            get
            {
                return impostaindacquisti;
            }
            set
            {
                impostaindacquisti = value;
                OnPropertyChanged("ImpostaIndAcquisti");
            }
        }
        private decimal impostaindacquisti;
        public int SezionaleNCA
        {
            get
            {
                return sezionalenca;
            }
            set
            {
                sezionalenca = value;
                OnPropertyChanged("SezionaleNCA");
            }
        }
        private int sezionalenca;
        /// <summary>
        /// Purchase credit notes, split by the year of the referenced invoice in the same way as
        /// the sales notes. QuadraturaAcquisti does not read these totals.
        /// </summary>
        public decimal ImponibileAttualeNCA
        {
            get
            {
                return imponibileattualenca;
            }
            set
            {
                imponibileattualenca = value;
                OnPropertyChanged("ImponibileAttualeNCA");
            }
        }
        private decimal imponibileattualenca;
        public decimal ImponibilePrecedenteNCA
        {
            get
            {
                return imponibileprecedentenca;
            }
            set
            {
                imponibileprecedentenca = value;
                OnPropertyChanged("ImponibilePrecedenteNCA");
            }
        }
        private decimal imponibileprecedentenca;
        public decimal ImpostaAttualeNCA
        {
            get
            {
                return impostaattualenca;
            }
            set
            {
                impostaattualenca = value;
                OnPropertyChanged("ImpostaAttualeNCA");
            }
        }
        private decimal impostaattualenca;
        public decimal ImpostaPrecedenteNCA
        {
            get
            {
                return impostaprecedentenca;
            }
            set
            {
                impostaprecedentenca = value;
                OnPropertyChanged("ImpostaPrecedenteNCA");
            }
        }
        private decimal impostaprecedentenca;
        public decimal ImponibileTotaleNCA
        {
            get
            {
                return imponibiletotalenca;
            }
            set
            {
                imponibiletotalenca = value;
                OnPropertyChanged("ImponibileTotaleNCA");
            }
        }
        private decimal imponibiletotalenca;
        public decimal ImpostaTotaleNCA
        {
            get
            {
                return impostatotalenca;
            }
            set
            {
                impostatotalenca = value;
                OnPropertyChanged("ImpostaTotaleNCA");
            }
        }
        private decimal impostatotalenca;
        public decimal TotaleNCA
        {
            get
            {
                return totalenca;
            }
            set
            {
                totalenca = value;
                OnPropertyChanged("TotaleNCA");
            }
        }
        private decimal totalenca;
        public ObservableCollection<NoteCredito> ListaNCA
        {
            get
            {
                return listanca;
            }
            set
            {
                listanca = value;
                OnPropertyChanged("ListaNCA");
            }
        }
        private ObservableCollection<NoteCredito> listanca;
        public decimal ImponibileSospesiAcquisti
        {
            get
            {
                return imponibilesospesiacquisti;
            }
            set
            {
                imponibilesospesiacquisti = value;
                OnPropertyChanged("ImponibileSospesiAcquisti");
            }
        }
        private decimal imponibilesospesiacquisti;
        public decimal ImpostaSospesiAcquisti
        {
            get
            {
                return impostasospesiacquisti;
            }
            set
            {
                impostasospesiacquisti = value;
                OnPropertyChanged("ImpostaSospesiAcquisti");
            }
        }
        private decimal impostasospesiacquisti;
        public int NumeroTabControl
        {
            get
            {
                return numerotabcontrol;
            }
            set
            {
                numerotabcontrol = value;
                OnPropertyChanged("NumeroTabControl");
            }
        }
        private int numerotabcontrol;
        /// <summary>
        /// Loaded in the constructor from the company registry, for selection in the view.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public event PropertyChangedEventHandler? PropertyChanged;
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        /// <summary>
        /// Loads the reference lists, then resolves the current company. ImpostaAzienda must run
        /// before ListaClientiFornitori, because the customer and supplier list is read with the
        /// company's StrutturaBilancio.
        /// </summary>
        public QuadraIvaCassaVVM(QuadraIvaCassaProvider provider)
        {
            this.provider = provider;
            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaSezionaliIva = provider.GetSezionaliIva();
            ListaAttivita = this.provider.CaricaAttivita();
            ImpostaAzienda();
            // This throws if ImpostaAzienda left AziendaCorrente null, which happens when
            // InfoGlobali holds no company id.
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(Libreria.FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            //*** Metto in debug per fare le prove
            if (InfoGlobali.ModalitaDebug)
            {
                // Presets the sales and collection section numbers, so a sales run can start
                // without choosing sections first.
                SezionaleVendite = 2;
                SezionaleIncassi = 101;
            }
        }
        /// <summary>
        /// Reloads the company only when the global id differs from the one loaded, or when none is
        /// loaded and a non-zero global id exists. Calling it again with the same company does
        /// nothing, so the year chosen by the user is kept.
        /// </summary>
        public void ImpostaAzienda()
        {
            if ((AziendaCorrente != null && AziendaCorrente.Id != InfoGlobali.IdAziendaCorrente) || (AziendaCorrente == null && !InfoGlobali.IdAziendaCorrente.IsNullOrZero()))
            {
                // The global id is cast to short for the provider. The loaded record's id and name
                // are then written back to InfoGlobali, so both stay in step with AziendaCorrente.
                AziendaCorrente = provider.LeggiAzienda((short)InfoGlobali.IdAziendaCorrente!);
                InfoGlobali.IdAziendaCorrente = AziendaCorrente.Id;
                InfoGlobali.AziendaCorrente = AziendaCorrente.Anagrafica.RagionprineVane;
                // Assigning through the property, not the field, also triggers CalcoloPeriodo. The
                // period dates are therefore set as soon as a company is loaded.
                Esercizio = CalcoloEsercizio();
            }
        }
        /// <summary>
        /// Returns the year before the company's current exercise, or the year before today when
        /// that exercise is null or zero. For example, an EsercizioCorrente of N gives N - 1.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year - 1;
            else
                return AziendaCorrente.EsercizioCorrente!.Value - 1;
        }
        /// <summary>
        /// The locals shadow the backing fields on purpose. The library fills them by ref, and they
        /// are then assigned through the properties so that DataInizio and DataFine raise change
        /// notifications.
        /// </summary>
        private void CalcoloPeriodo()
        {
            DateTime datainizio = new();
            DateTime datafine = new();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio, ref datainizio, ref datafine, true);
            DataInizio = datainizio;
            DataFine = datafine;
        }
        /// <summary>
        /// Runs on the UI thread to load everything the worker needs, then starts it. ListaPn and
        /// ListaLiquidazioniIva must be ready before the worker starts, because all four sales
        /// steps read them.
        /// </summary>
        internal void CalcolaVendite()
        {
            // Reset here and not in the steps, because CalcoloVendite, CalcoloIncassi and
            // CalcoloNCE all add to or update the same rows during one run.
            ElencoFTSospese = [];
            // The range covers the whole calendar year of Esercizio, independent of DataInizio and
            // DataFine.
            ListaPn = MovimentiContabili.ListaPNLiquidazione(new DateTime(Esercizio, 1, 1), new DateTime(Esercizio, 12, 31));
            ListaPnIVA = new(ListaPn.Where(x => x.RegistroIva == "V"));
            AttivitaCorrente = ListaAttivita.First();
            // Throws if the first activity has no yearly row for Esercizio. The periodicity and
            // quarterly-payment settings passed below come from that row.
            AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi!.First(x => x.Anno == Esercizio);
            // Rows with Mese of 13 or more are dropped, so the VP2 updates in CalcoloVendite can
            // only reach monthly or quarterly rows.
            ListaLiquidazioniIva = new(LiquidazioneIva.GetLiquidazioneIva(Esercizio, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre).Where(x => x.Mese < 13));
            // The wait cursor stays until FineCalcolaVendite runs on the UI thread.
            Mouse.OverrideCursor = Cursors.Wait;
            BackgroundWorker work = new();
            work.DoWork += new DoWorkEventHandler(InizioCalcolaVendite);
            work.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCalcolaVendite);
            work.RunWorkerAsync();
        }
        /// <summary>
        /// Order matters. CalcoloSospesiVendite fills ListaSospesi, CalcoloVendite creates
        /// ListaPartiteSospese and the invoice rows of ElencoFTSospese, and CalcoloIncassi and
        /// CalcoloNCE then adjust both.
        /// </summary>
        private void InizioCalcolaVendite(object? sender, DoWorkEventArgs e)
        {
            CalcoloSospesiVendite();
            CalcoloVendite();
            CalcoloIncassi();
            CalcoloNCE();
        }

        private void FineCalcolaVendite(object? sender, RunWorkerCompletedEventArgs e)
        {
            // An exception thrown in the worker is rethrown on the UI thread. In that case the
            // balance and the cursor reset below are not reached.
            if (e.Error != null)
                throw e.Error;
            QuadraturaVendite();
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Computes the taxable and tax still open at year end on customer open items dated in
        /// Esercizio. Only collections dated in the year count toward payment.
        /// </summary>
        internal void CalcoloSospesiVendite()
        {
            ImponibileSospesiVendite = 0;
            ImpostaSospesiVendite = 0;
            ListaInsolutiV = [];
            ListaSospesi = [];
            // Customer open items ("C") with no further filter arguments. The year filter is
            // applied on the next line.
            ListaPartite = LeggiPartite(0, 0, "C");
            // Assigning the field rather than ListaPartite raises no change notification for the
            // filtered list.
            listapartite = new(listapartite.Where(x => x.DataDocumento.Year == Esercizio));
            foreach (Libreria.PartiteAperte.Partite item in listapartite)
            {
                // Every open item must have bridator journal entry in ListaPn, the entries of the
                // current year. Otherwise First() throws.
                Primanota pn = ListaPn.Where(dati => dati.Id == item.IdPrimaNota).First();
                // Overdue items marked unpaid are skipped. Payments dated in another year are
                // removed and the item totals recomputed, so DaSaldare reflects only payments made
                // within Esercizio.
                // The skipped ones are listed as unpaid instalments.
                foreach (Partitescadenze scad in item.ListaScadenze.Where(x => x.swInsoluta == true))
                    ListaInsolutiV.Add(new InsolutiV { DataDocumento = item.DataDocumento, NumeroDocumento = item.NumeroDocumento, DataScadenza = scad.Data, ImportoScadenza = scad.Importo, DaSaldare = scad.DaSaldare });
                foreach (Partitescadenze scad in item.ListaScadenze.Where(x => x.swInsoluta == null || x.swInsoluta == false))
                {
                    // The item is recomputed only when at least one collection falls outside the
                    // year. Items with all collections inside the year keep their stored totals.
                    if (scad.ListaIncassi.Where(x => x.Data.Year != Esercizio).Count() != 0)
                    {
                        scad.ListaIncassi = new(scad.ListaIncassi.Where(x => x.Data.Year == Esercizio));
                        CalcoloTotaliScadenze(item);
                    }
                }
                if (item.DaSaldare != 0)
                {
                    // The customer is looked up in ListaClientiFornitori, and First throws if the
                    // open item's customer is missing from it.
                    Sospesi sos = new()
                    {
                        RagionprineVane = ListaClientiFornitori!.Where(dati => dati.Id == item.IdClifor)!.First().RagionprineVane,
                        DataDocumento = item.DataDocumento,
                        NumeroDocumento = item.NumeroDocumento
                    };
                    ListaSospesi.Add(sos);
                    // Open share of the document in percent, rounded to 2 decimals. For example,
                    // DaSaldare 610 on Importo 1220 gives 50. A zero Importo with a non-zero
                    // DaSaldare throws DivideByZeroException.
                    decimal perc = FunzioniNumeriche.Arrotonda(((item.DaSaldare * 100) / item.Importo), 2);
                    // A fully open document is forced to exactly 100, so the recorded VAT amounts
                    // are used as they are, with no rounding through the proration below.
                    if (item.DaSaldare == item.Importo)
                        perc = 100;
                    foreach (LibreriaContabilita.Model.Primanotaiva iva in pn.ListaIva)
                    {
                        // The share is taken on the gross of the line. With taxable 1000, tax 220
                        // and perc 50, the gross 1220 becomes 610, CalcoloImposta takes the tax
                        // out of 610, and imp keeps the remainder as taxable.
                        decimal imp = FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        imp += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        decimal impos = FunzioniNumeriche.ToDecimal(iva.Imposta);
                        if (perc != 100)
                        {
                            imp = FunzioniNumeriche.Arrotonda(((imp * perc) / 100), 2);
                            impos = Libreria.Varie.CalcoloImposta(imp, iva.CodiceIva!, true);
                            imp -= impos;
                        }
                        else
                            imp = FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ImponibileSospesiVendite += imp;
                        ImpostaSospesiVendite += impos;
                        // Saldo accumulates the open gross (taxable plus tax) over all VAT lines
                        // of the document.
                        sos.Saldo = sos.Saldo + imp + impos;
                    }
                }
            }
            // Rebuilt sorted by customer name, then document date. This is the order of the
            // Sospesi window.
            ListaSospesi = new(ListaSospesi.OrderBy(r => r.RagionprineVane).ThenBy(d => d.DataDocumento));
        }
        /// <summary>
        /// Adds up the cash-register collections. Documents dated in Esercizio count as current.
        /// Documents dated in the year before count as previous. Documents from any other year are
        /// left out of both totals. Each collection also reduces the open balance of bridator invoice in
        /// ListaPartiteSospese and ElencoFTSospese.
        /// </summary>
        internal void CalcoloIncassi()
        {
            ImponibileAttualeIncassi = 0;
            ImponibilePrecedenteIncassi = 0;
            ImpostaAttualeIncassi = 0;
            ImpostaPrecedenteIncassi = 0;
            // Only collection-section entries on register "V" are read, through ListaPnIVA.
            ObservableCollection<Primanota> result = new(ListaPnIVA.Where(x => x.SezionaleIVA == SezionaleIncassi));
            foreach (Primanota pn in result)
            {
                // First throws if the entry's causal is missing from ListaCausali.
                // DataDocumento.Value on the next line throws if the entry has no document date.
                Causalicontabili cc = ListaCausali!.Where(dati => dati.Id == pn.IdCausaleContabile).First();
                if (pn.DataDocumento.Value.Year == Esercizio)
                {
                    string nrdoc = pn.NumeroDocumento;
                    DateTime dtdoc = pn.DataDocumento!.Value;
                    // For causals with document type TD04, the collection is re-keyed to the first
                    // collection found on the entry's customer account. It then matches that
                    // document in the open items and invoice rows, not the entry's own reference.
                    if (cc.TipoDocumento == "TD04")
                    {
                        Primanota datiPN = MovimentiContabili.GetPN(pn.Id);
                        int idcontocliente = datiPN.ListaConti.Where(x => x.TipoConto == "C").First().Id;
                        var Incassi = provider.LeggiIncassi(idcontocliente);
                        nrdoc = Incassi.First().NumeroDocumento;
                        dtdoc = Incassi.First().DataDocumento;
                    }
                    // The whole entry total, tax included, is subtracted from the open item of the
                    // same customer, date and number. An entry with no matching item changes no
                    // balance.
                    PartiteSospese? ps = ListaPartiteSospese.Where(x => x.IdClifor == pn.Contropartita && x.DataDocumento == dtdoc && x.NumeroDocumento == nrdoc).FirstOrDefault();
                    if (ps != null)
                        ps.TotaleSospeso -= FunzioniNumeriche.ToDecimal(pn.TotaleRegistrazione);
                    // When the document year differs from Esercizio, ft stays this detached
                    // instance. Its amounts are updated below but it is never added to
                    // ElencoFTSospese.
                    FTSospese? ft = new FTSospese();
                    if (dtdoc.Year == Esercizio)
                    {
                        ft = ElencoFTSospese.Where(x => x.DataDocumento == dtdoc && x.NumeroDocumento == nrdoc).FirstOrDefault();
                        if (ft == null)
                        {
                            ft = new FTSospese();
                            ft.DataDocumento = dtdoc;
                            ft.NumeroDocumento = nrdoc;
                            // A row created by a collection starts from the collection's own
                            // taxable. CalcoloVendite later overwrites ImportoDocumento if it
                            // meets the invoice.
                            ft.ImportoDocumento = pn.ListaIva.Sum(x => x.Imponibile)!.Value;
                            // RagionprineVane stays null when no open item matched.
                            ft.RagionprineVane = ps?.RagionprineVane;
                            ft.Saldo = ft.ImportoDocumento;
                            ElencoFTSospese.Add(ft);
                        }
                    }
                    // Only the taxable counts as collected on the invoice row, because
                    // ImportoDocumento holds taxable too. Tax goes only into the totals.
                    foreach (Primanotaiva iva in pn.ListaIva)
                    {
                        ImponibileAttualeIncassi += FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ImpostaAttualeIncassi += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        ft.ImportoIncassato += FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ft.Saldo = ft.ImportoDocumento - ft.ImportoIncassato;
                    }
                }
                else
                {
                    // Previous-year collections feed only the totals. They touch neither the open
                    // items nor the invoice rows.
                    if (pn.DataDocumento.Value.Year == Esercizio - 1)
                    {
                        foreach (Primanotaiva iva in pn.ListaIva)
                        {
                            ImponibilePrecedenteIncassi += FunzioniNumeriche.ToDecimal(iva.Imponibile);
                            ImpostaPrecedenteIncassi += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        }
                    }
                }
            }
            // Example: current 1000 + 220 and previous 500 + 110 give an ImponibileTotaleIncassi
            // of 1500, an ImpostaTotaleIncassi of 330 and a TotaleIncassi of 1830.
            ImponibileTotaleIncassi = ImponibileAttualeIncassi + ImponibilePrecedenteIncassi;
            ImpostaTotaleIncassi = ImpostaAttualeIncassi + ImpostaPrecedenteIncassi;
            TotaleIncassi = ImponibileTotaleIncassi + ImpostaTotaleIncassi;
            //***eliminiamo le partite sospese a 0
            ListaPartiteSospese = new(ListaPartiteSospese.Where(x => x.TotaleSospeso != 0));

            // A negative balance is a credit note that exceeds bridator own items. Each note that
            // refers to another open invoice of the same customer moves bridator amount from that
            // invoice to this item, so both balances net off.
            foreach (PartiteSospese partiteSospese in ListaPartiteSospese)
            {
                if (partiteSospese.TotaleSospeso < 0)
                {
                    ListaNCE = new(provider.LeggiAnnoNC(partiteSospese.IdPn));
                    foreach (Model.NoteCredito item in ListaNCE)
                    {
                        PartiteSospese? ps = ListaPartiteSospese.Where(x => x.IdClifor == partiteSospese.IdClifor && x.DataDocumento == item.DataFattura && x.NumeroDocumento == item.NumeroFattura).FirstOrDefault();
                        if (ps != null)
                        {
                            partiteSospese.TotaleSospeso += item.ImportoFatturaNC;
                            ps.TotaleSospeso -= item.ImportoFatturaNC;
                        }
                    }
                }
            }
            //***eliminiamo le partite sospese a 0
            ListaPartiteSospese = new(ListaPartiteSospese.Where(x => x.TotaleSospeso != 0));
            // A positive balance still matched by a year-end open document is reduced by that
            // document's open gross. For example, a balance of 500 against a Saldo of 200 leaves
            // 300, and a Saldo of 500 leaves 0. Zero rows left here are removed by CalcoloNCE.
            foreach (PartiteSospese partiteSospese in ListaPartiteSospese)
            {
                if (partiteSospese.TotaleSospeso > 0)
                {
                    Sospesi? ss = ListaSospesi.Where(x => x.RagionprineVane == partiteSospese.RagionprineVane && x.DataDocumento == partiteSospese.DataDocumento && x.NumeroDocumento == partiteSospese.NumeroDocumento).FirstOrDefault();
                    if (ss != null)
                        if (partiteSospese.TotaleSospeso == ss.Saldo)
                            partiteSospese.TotaleSospeso = 0;
                        else
                            partiteSospese.TotaleSospeso -= ss.Saldo;
                }
            }
        }
        /// <summary>
        /// Builds the signed sales totals, one open item per entry in ListaPartiteSospese, the
        /// invoice rows of ElencoFTSospese and the VP2 computed values of the liquidation rows.
        /// </summary>
        internal void CalcoloVendite()
        {
            ImponibileVendite = 0;
            ImpostaVendite = 0;
            // Starting the open items here means CalcoloIncassi and CalcoloNCE must run after this
            // method. Both look up and change these rows.
            ListaPartiteSospese = [];
            ObservableCollection<Primanota> result = new(ListaPnIVA.Where(x => x.SezionaleIVA == SezionaleVendite));
            // When no sales section matches, an empty one is used. Its flags are null, so the
            // zero-sign rule below never applies.
            Sezionaliiva spv = ListaSezionaliIva.Where(x => x.RegistroIVA == "V" && x.Sezionale == SezionaleVendite).FirstOrDefault()!;
            if (spv == null) spv = new Sezionaliiva();
            foreach (Primanota pn in result)
            {
                {
                    Causalicontabili cc = ListaCausali.Where(dati => dati.Id == pn.IdCausaleContabile).First();
                    // Rules are applied in order, and later ones win. A "-" causal or a TD04
                    // causal with no update sign gives -1. A suspended-tax or cash-VAT section
                    // whose IvaCassaTipoSezionale is not "FT" gives 0, and so does a
                    // simplified-regime causal.
                    int Segno = 1;
                    if (cc.AggiornamentoIva == "-")
                        Segno = -1;
                    if (cc.TipoDocumento == "TD04" && cc.AggiornamentoIva == null)
                        Segno = -1;
                    if ((spv.swSospensioneImposta == true || spv.swIvaPerCassa == true) && spv.IvaCassaTipoSezionale != "FT") Segno = 0;
                    if (cc.swCausaleSemplificati == true) Segno = 0;
                    int mese = pn.DataCompetenza!.Value.Month;
                    // With quarterly periodicity the month is divided by 3 using integer division.
                    // Months 1-2 give 0, 3-5 give 1, 6-8 give 2, 9-11 give 3 and 12 gives 4. That
                    // value is matched against Mese of the liquidation rows.
                    if (AttivitaDatiAnnuali.PeriodicitaIva == "T") mese = mese / 3;
                    string nrdoc = pn.NumeroDocumento;
                    DateTime dtdoc = pn.DataDocumento!.Value;
                    // Contropartita is cast to int, which throws if it is null. The customer
                    // lookup with First throws if the counterparty is not in
                    // ListaClientiFornitori.
                    PartiteSospese partiteSospese = new()
                    {
                        IdPn = pn.Id,
                        IdClifor = (int)pn.Contropartita,
                        RagionprineVane = ListaClientiFornitori.Where(x => x.Id == pn.Contropartita).First().RagionprineVane,
                        DataDocumento = (DateTime)pn.DataDocumento!,
                        NumeroDocumento = pn.NumeroDocumento
                    };
                    // The open balance starts from the entry total with bridator sign, so credit notes
                    // start negative.
                    partiteSospese.TotaleSospeso = partiteSospese.TotaleSospeso + FunzioniNumeriche.ToDecimal(pn.TotaleRegistrazione * Segno);
                    ListaPartiteSospese.Add(partiteSospese);
                    // TD04 entries reduce the invoice row of the first collection on the customer
                    // account. Other entries set or create the row for their own document.
                    if (cc.TipoDocumento == "TD04")
                    {
                        Primanota datiPN = MovimentiContabili.GetPN(pn.Id);
                        int idcontocliente = datiPN.ListaConti.Where(x => x.TipoConto == "C").First().Id;
                        var Incassi = provider.LeggiIncassi(idcontocliente);
                        nrdoc = Incassi.First().NumeroDocumento;
                        dtdoc = Incassi.First().DataDocumento;
                        if (dtdoc.Year == Esercizio)
                        {
                            FTSospese? ft = ElencoFTSospese.Where(x => x.DataDocumento == dtdoc && x.NumeroDocumento == nrdoc).FirstOrDefault();
                            if (ft != null)
                            {
                                ft.ImportoIncassato += pn.ListaIva.Sum(x => x.Imponibile)!.Value;
                                ft.Saldo = ft.ImportoDocumento - ft.ImportoIncassato;
                            }
                            else
                            {
                                // A row opened by a TD04 entry has no ImportoDocumento yet, so its
                                // Saldo is negative until the invoice entry overwrites the
                                // document amount.
                                ft = new FTSospese();
                                ft.DataDocumento = dtdoc;
                                ft.NumeroDocumento = nrdoc;
                                ft.RagionprineVane = partiteSospese.RagionprineVane;
                                ft.ImportoIncassato = ft.ImportoIncassato + pn.ListaIva.Sum(x => x.Imponibile)!.Value;
                                ft.Saldo = ft.ImportoDocumento - ft.ImportoIncassato;
                                ElencoFTSospese.Add(ft);
                            }
                        }
                    }
                    else
                    {
                        FTSospese? ft = ElencoFTSospese.Where(x => x.DataDocumento == pn.DataDocumento && x.NumeroDocumento == pn.NumeroDocumento).FirstOrDefault();
                        if (ft == null)
                        {
                            ft = new FTSospese();
                            ft.DataDocumento = pn.DataDocumento!.Value;
                            ft.NumeroDocumento = pn.NumeroDocumento;
                            ft.ImportoDocumento = pn.ListaIva.Sum(x => x.Imponibile)!.Value;
                            ft.RagionprineVane = partiteSospese.RagionprineVane;
                            ft.Saldo = ft.ImportoDocumento;
                            ElencoFTSospese.Add(ft);
                        }
                        else
                        {
                            // The document amount is overwritten, not added to. A row created
                            // earlier by a collection keeps what was collected and gets bridator
                            // balance recomputed.
                            ft.ImportoDocumento = pn.ListaIva.Sum(x => x.Imponibile)!.Value;
                            ft.Saldo = ft.ImportoDocumento - ft.ImportoIncassato;
                        }
                    }
                    // lq is null when no liquidation row has this period, and then the VP2 update
                    // below is skipped.
                    Liquidazioneiva? lq = ListaLiquidazioniIva.Where(x => x.Mese == mese).FirstOrDefault();
                    foreach (Primanotaiva pni in pn.ListaIva)
                    {
                        ImponibileVendite += FunzioniNumeriche.ToDecimal(pni.Imponibile) * Segno;
                        ImpostaVendite += FunzioniNumeriche.ToDecimal(pni.Imposta) * Segno;
                        // Only entries whose causal is not deferred update VP2. Within them, only
                        // VAT codes with ComunicazioneDatiIvaVendite of 1 or more count, and First
                        // throws on a code missing from ListaCodiciIva.
                        if ((cc.swIvaDifferita == null || cc.swIvaDifferita == false) && lq != null)
                        {
                            Codiciiva civa = ListaCodiciIva.Where(x => x.Codice == pni.CodiceIva).First();
                            if (civa.ComunicazioneDatiIvaVendite >= 1)
                            {
                                // The signed taxable is added, and the difference is recomputed as
                                // declared minus computed, so it reaches 0 when the two agree.
                                lq.VP2Calcolato = FunzioniNumeriche.AggiungiValore(lq.VP2Calcolato, (pni.Imponibile * Segno));
                                lq.VP2Differenza = lq.VP2OperazioniAttive - lq.VP2Calcolato;
                            }
                        }
                    }
                }
            }
            // For a negative item, each linked invoice dated outside Esercizio adds its amount
            // back. For example, a note of -300 linked to an older invoice of 300 ends at 0, so
            // only the part against current-year invoices stays negative.
            foreach (PartiteSospese ps in ListaPartiteSospese)
            {
                if (ps.TotaleSospeso < 0)
                {
                    ListaNCE = new(provider.LeggiAnnoNC(ps.IdPn));
                    foreach (Model.NoteCredito item in ListaNCE)
                    {
                        if (item.DataFattura.Year != Esercizio)
                            ps.TotaleSospeso += item.ImportoFatturaNC;
                    }
                }
            }
        }
        /// <summary>
        /// Splits sales credit notes across their linked invoices, and prorates each VAT line by
        /// the linked amount. It credits current or previous-year totals by invoice year, then
        /// subtracts the linked amounts from the open items and drops near-zero ones.
        /// </summary>
        internal void CalcoloNCE()
        {
            // Fixed at 100, so impperc below is a percentage of the whole note.
            int perc = 100;
            ImponibileAttualeNCE = 0;
            ImponibilePrecedenteNCE = 0;
            ImpostaAttualeNCE = 0;
            ImpostaPrecedenteNCE = 0;
            int anno = 0;
            ListaNCE = [];
            ObservableCollection<Primanota> result = new(ListaPnIVA.Where(x => x.SezionaleIVA == SezionaleNCE));
            foreach (Primanota pn in result)
            {
                // The links of this entry. anno starts at the entry's document year and is
                // replaced by each linked invoice's year.
                ListaNCE = new(provider.LeggiAnnoNC(pn.Id));
                anno = pn.DataDocumento!.Value.Year;
                if (ListaNCE != null)
                {
                    foreach (Model.NoteCredito item in ListaNCE)
                    {
                        anno = item.DataFattura.Year;
                        decimal perciva = 100;
                        decimal? imponibile = 0, imposta = 0, impcal = 0, totimp = 0;
                        // totimp is the gross of the whole note entry. If its lines sum to zero,
                        // the share division below throws.
                        foreach (Primanotaiva pniT in pn.ListaIva)
                        {
                            totimp = FunzioniNumeriche.AggiungiValore(totimp, pniT.Imponibile);
                            totimp = FunzioniNumeriche.AggiungiValore(totimp, pniT.Imposta);
                        }
                        foreach (Primanotaiva pni in pn.ListaIva)
                        {
                            impcal = 0;
                            impcal = FunzioniNumeriche.AggiungiValore(impcal, pni.Imponibile);
                            impcal = FunzioniNumeriche.AggiungiValore(impcal, pni.Imposta);
                            // Each VAT line gets bridator share of the gross, in percent, rounded to 2
                            // decimals. perciva tracks what is left of the 100%. If rounding takes
                            // it below zero, the excess is taken off the current line, so the
                            // shares never add up to more than 100. Example: 50.01 + 50.01 becomes
                            // 50.01 + 49.99.
                            decimal impperc = FunzioniNumeriche.Arrotonda(((((impcal * perc) / totimp)).Value), 2);
                            perciva = FunzioniNumeriche.Arrotonda(perciva - impperc, 2);
                            if (perciva < 0)
                                impperc += perciva;
                            // The linked invoice amount is split by the line's share. For example,
                            // a note of 1000 + 220 with one line has a share of 100, so a link of
                            // 610 gives impstorno 610. The tax is then taken out of it and the
                            // rest is taxable.
                            decimal impstorno = FunzioniNumeriche.Arrotonda((((item.ImportoFatturaNC * impperc) / 100)), 2);
                            // When the link covers the whole note gross, the recorded line amounts
                            // are used as they are, with no recalculation.
                            if (item.ImportoFatturaNC == totimp)
                            {
                                imposta = pni.Imposta;
                                imponibile = pni.Imponibile;
                            }
                            else
                            {
                                imposta = Libreria.Varie.CalcoloImposta(impstorno, pni.CodiceIva!, true);
                                imponibile = (impstorno - imposta);
                            }
                            if (anno == Esercizio)
                            {
                                ImponibileAttualeNCE += FunzioniNumeriche.ToDecimal(imponibile);
                                ImpostaAttualeNCE += FunzioniNumeriche.ToDecimal(imposta);
                                // For current-year invoices, the line's recorded taxable, not the
                                // prorated one, is added as collected to the invoice row of the
                                // first collection on the customer account. No row is created if
                                // none exists.
                                Primanota datiPN = MovimentiContabili.GetPN(pn.Id);
                                int idcontocliente = datiPN.ListaConti.Where(x => x.TipoConto == "C").First().Id;
                                var Incassi = provider.LeggiIncassi(idcontocliente);
                                string nrdoc = Incassi.First().NumeroDocumento;
                                DateTime dtdoc = Incassi.First().DataDocumento;
                                if (dtdoc.Year == Esercizio)
                                {
                                    FTSospese? ft = ElencoFTSospese.Where(x => x.DataDocumento == dtdoc && x.NumeroDocumento == nrdoc).FirstOrDefault();
                                    if (ft != null)
                                    {
                                        ft.ImportoIncassato += FunzioniNumeriche.ToDecimal(pni.Imponibile);
                                        ft.Saldo = ft.ImportoDocumento - ft.ImportoIncassato;

                                    }
                                }

                            }
                            else if (anno == Esercizio - 1)
                            {
                                // Links to invoices older than the year before reach neither
                                // total.
                                ImponibilePrecedenteNCE += FunzioniNumeriche.ToDecimal(imponibile);
                                ImpostaPrecedenteNCE += FunzioniNumeriche.ToDecimal(imposta);
                            }
                        }
                    }
                }
                else
                {
                    foreach (Primanotaiva pni in pn.ListaIva)
                    {
                        if (anno == Esercizio)
                        {
                            ImponibileAttualeNCE += FunzioniNumeriche.ToDecimal(pni.Imponibile);
                            ImpostaAttualeNCE += FunzioniNumeriche.ToDecimal(pni.Imposta);
                        }
                        else if (anno == Esercizio - 1)
                        {
                            ImponibilePrecedenteNCE += FunzioniNumeriche.ToDecimal(pni.Imponibile);
                            ImpostaPrecedenteNCE += FunzioniNumeriche.ToDecimal(pni.Imposta);
                        }
                    }
                }
                // The links are read again, and each linked amount is subtracted from the
                // customer's open item for that invoice date and number.
                ListaNCE = new(provider.LeggiAnnoNC(pn.Id));
                foreach (Model.NoteCredito item in ListaNCE)
                {
                    PartiteSospese? ps = ListaPartiteSospese.Where(x => x.IdClifor == pn.Contropartita && x.DataDocumento == item.DataFattura && x.NumeroDocumento == item.NumeroFattura).FirstOrDefault();
                    if (ps != null)
                        ps.TotaleSospeso -= item.ImportoFatturaNC;
                }
            }
            // Totals are assigned after the loop, so bound fields update once with the final
            // figures.
            ImponibileTotaleNCE = ImponibileAttualeNCE + ImponibilePrecedenteNCE;
            ImpostaTotaleNCE = ImpostaAttualeNCE + ImpostaPrecedenteNCE;
            TotaleNCE = ImponibileTotaleNCE + ImpostaTotaleNCE;

            //***eliminiamo le partite sospese a 0
            ListaPartiteSospese = new(ListaPartiteSospese.Where(x => Math.Abs(x.TotaleSospeso) > (decimal)0.1));
            // Together with the filter just before, this keeps only rows whose absolute balance is
            // above 0.1 (0.10 is dropped and 0.11 kept), sorted by customer name.
            ListaPartiteSospese = new(ListaPartiteSospese.OrderBy(x => x.RagionprineVane));
        }
        /// <summary>
        /// Sales minus current-year collections, minus the year-end open amounts, minus
        /// current-year credit notes. Previous-year collections and notes are not subtracted. Zero
        /// means the sales side reconciles.
        /// </summary>
        internal void QuadraturaVendite()
        {
            QuadraturaImponibile = ImponibileVendite;
            QuadraturaImposta = ImpostaVendite;
            QuadraturaImponibile -= ImponibileAttualeIncassi;
            QuadraturaImposta -= ImpostaAttualeIncassi;
            QuadraturaImponibile -= ImponibileSospesiVendite;
            QuadraturaImposta -= ImpostaSospesiVendite;
            QuadraturaImponibile -= ImponibileAttualeNCE;
            QuadraturaImposta -= ImpostaAttualeNCE;
            // This runs in the worker's completion handler on the UI thread, which the direct
            // access to the controls needs. When no control is attached, only the figures are set.
            if (UCQI != null)
            {
                if (QuadraturaImponibile != 0)
                    UCQI.txtImponibile.Foreground = (System.Windows.Media.Brush)Brushes.Red;
                else
                    UCQI.txtImponibile.Foreground = (System.Windows.Media.Brush)Brushes.Black;
                if (QuadraturaImposta != 0)
                    UCQI.txtImposta.Foreground = (System.Windows.Media.Brush)Brushes.Red;
                else
                    UCQI.txtImposta.Foreground = (System.Windows.Media.Brush)Brushes.Black;
            }
        }
        /// <summary>
        /// Each detail window gets this instance as its data and blocks the caller until it is
        /// closed.
        /// </summary>
        internal void DettaglioNCE()
        {
            WPFQuadraIvaCassaNc wPFQuadraIVA = new(this);
            wPFQuadraIVA.ShowDialog();
        }
        internal void DettaglioInsolutiVendite()
        {
            WPFQuadraIvaCassaInsoluti wPFQuadraIVA = new(this);
            wPFQuadraIVA.ShowDialog();
        }
        internal void PartiteSospese()
        {
            WPFQuadraIvaCassaPartiteSospese wPFQuadraIVA = new(this);
            wPFQuadraIVA.ShowDialog();
        }
        internal void VisualizzaSospesi()
        {
            WPFQuadraIvaCassaSospesi wPFQuadraIVA = new(this);
            wPFQuadraIVA.ShowDialog();
        }
        /// <summary>
        /// Zero-balance rows are removed permanently from ElencoFTSospese before the total of the
        /// remaining Saldo values is shown and the window opens.
        /// </summary>
        internal void ListaFTSospese()
        {
            ElencoFTSospese = new(ElencoFTSospese.Where(x => x.Saldo != 0));
            MessageBox.Show("Totale : " + ElencoFTSospese.Sum(x => x.Saldo).ToString());
            WPFQuadraIvaCassaFtSospesi wPFQuadraIVA = new(this);
            wPFQuadraIVA.ShowDialog();
        }
        /// <summary>
        /// Computes the taxable and tax still open at year end on supplier open items, then
        /// refreshes the purchase balance.
        /// </summary>
        internal void CalcoloSospesiAcquisti()
        {
            ImponibileSospesiAcquisti = 0;
            ImpostaSospesiAcquisti = 0;
            // ListaInsolutiV is cleared here, and this method adds nothing to it.
            ListaInsolutiV = [];
            ListaPartite = LeggiPartite(0, 0, "F");
            // Supplier items are filtered by their Esercizio field, while customer items are
            // filtered by document year.
            listapartite = new(listapartite.Where(x => x.Esercizio == Esercizio));
            DateTime datafine = new(Esercizio, 12, 31);
            foreach (Libreria.PartiteAperte.Partite item in listapartite)
            {
                // Each entry is read one by one through GetPN, not from ListaPn. The cast throws
                // if an item has no IdPrimaNota.
                Primanota pn = MovimentiContabili.GetPN((int)item.IdPrimaNota!);
                foreach (Partitescadenze scad in item.ListaScadenze)
                {
                    // Only payments after year end are cut, so payments made before Esercizio
                    // still count. All instalments are checked, including unpaid ones.
                    if (scad.ListaIncassi.Where(x => x.Data > datafine).Count() != 0)
                    {
                        scad.ListaIncassi = new(scad.ListaIncassi.Where(x => x.Data <= datafine));
                        CalcoloTotaliScadenze(item);
                    }
                }
                if (item.DaSaldare != 0)
                {
                    // Same proration as on the sales side. A fully open item keeps the recorded
                    // amounts, and a partial one prorates each line's gross and takes the tax out
                    // of it again.
                    decimal perc = FunzioniNumeriche.Arrotonda(((item.DaSaldare * 100) / item.Importo), 2);
                    if (item.DaSaldare == item.Importo)
                        perc = 100;
                    foreach (Primanotaiva iva in pn.ListaIva)
                    {
                        decimal imp = FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        imp += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        decimal impos = FunzioniNumeriche.ToDecimal(iva.Imposta);
                        if (perc != 100)
                        {
                            imp = FunzioniNumeriche.Arrotonda(((imp * perc) / 100), 2);
                            impos = Libreria.Varie.CalcoloImposta(imp, iva.CodiceIva!, true);
                            imp -= impos;
                        }
                        else
                            imp = FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ImponibileSospesiAcquisti += imp;
                        ImpostaSospesiAcquisti += impos;
                    }
                }
            }
            QuadraturaAcquisti();
        }
        /// <summary>
        /// Sums the VAT lines of the payment section on register "A" from ListaPn, then refreshes
        /// the purchase balance.
        /// </summary>
        internal void CalcoloPagamenti()
        {
            ImponibileAttualePagamenti = 0;
            ImponibilePrecedentePagamenti = 0;
            ImpostaAttualePagamenti = 0;
            ImpostaPrecedentePagamenti = 0;
            ImponibileIndAttualePagamenti = 0;
            ImponibileIndPrecedentePagamenti = 0;
            ImpostaIndAttualePagamenti = 0;
            ImpostaIndPrecedentePagamenti = 0;
            // ListaPn is used instead of ListaPnIVA, because ListaPnIVA holds only register "V".
            foreach (Primanota pn in ListaPn.Where(x => x.SezionaleIVA == SezionalePagamenti && x.RegistroIva == "A"))
            {
                if (pn.DataDocumento!.Value.Year == Esercizio)
                {
                    foreach (Primanotaiva iva in pn.ListaIva)
                    {
                        ImponibileAttualePagamenti += FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ImponibileIndAttualePagamenti += FunzioniNumeriche.ToDecimal(iva.ImponibileIndetraibile);
                        ImpostaAttualePagamenti += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        ImpostaIndAttualePagamenti += FunzioniNumeriche.ToDecimal(iva.ImpostaIndetraibile);
                    }
                }
                else
                {
                    // Unlike collections, every document not dated in Esercizio counts as
                    // previous, whatever its year.
                    foreach (Primanotaiva iva in pn.ListaIva)
                    {
                        ImponibilePrecedentePagamenti += FunzioniNumeriche.ToDecimal(iva.Imponibile);
                        ImponibileIndPrecedentePagamenti += FunzioniNumeriche.ToDecimal(iva.ImponibileIndetraibile);
                        ImpostaPrecedentePagamenti += FunzioniNumeriche.ToDecimal(iva.Imposta);
                        ImpostaIndPrecedentePagamenti += FunzioniNumeriche.ToDecimal(iva.ImpostaIndetraibile);
                    }
                }
            }
            ImponibileTotalePagamenti = ImponibileAttualePagamenti + ImponibilePrecedentePagamenti;
            ImponibileIndTotalePagamenti = ImponibileIndAttualePagamenti + ImponibileIndPrecedentePagamenti;
            ImpostaTotalePagamenti = ImpostaAttualePagamenti + ImpostaPrecedentePagamenti;
            ImpostaIndTotalePagamenti = ImpostaIndAttualePagamenti + ImpostaIndPrecedentePagamenti;
            // Non-deductible amounts are kept out of this total.
            TotalePagamenti = ImponibileTotalePagamenti + ImpostaTotalePagamenti;
            QuadraturaAcquisti();
        }
        /// <summary>
        /// Signed sums of the purchase section, using the same sign rules as CalcoloVendite, with
        /// the non-deductible parts summed separately. This method creates no open items or invoice
        /// rows.
        /// </summary>
        internal void CalcoloAcquisti()
        {
            ImponibileAcquisti = 0;
            ImpostaAcquisti = 0;
            ImponibileIndAcquisti = 0;
            ImpostaIndAcquisti = 0;
            foreach (Primanota pn in ListaPn.Where(x => x.SezionaleIVA == SezionaleAcquisti && x.RegistroIva == "A"))
            {
                Causalicontabili cc = ListaCausali.Where(x => x.Id == pn.IdCausaleContabile).First();
                int Segno = 1;
                if (cc.AggiornamentoIva == "-")
                    Segno = -1;
                if (cc.TipoDocumento == "TD04" && cc.AggiornamentoIva == null)
                    Segno = -1;
                foreach (Primanotaiva iva in pn.ListaIva)
                {
                    ImponibileAcquisti += FunzioniNumeriche.ToDecimal(iva.Imponibile) * Segno;
                    ImponibileIndAcquisti += FunzioniNumeriche.ToDecimal(iva.ImponibileIndetraibile) * Segno;
                    ImpostaAcquisti += FunzioniNumeriche.ToDecimal(iva.Imposta) * Segno;
                    ImpostaIndAcquisti += FunzioniNumeriche.ToDecimal(iva.ImpostaIndetraibile) * Segno;
                }
            }
            QuadraturaAcquisti();
        }
        /// <summary>
        /// Like CalcoloNCE for purchase notes, but it adjusts no open items or invoice rows.
        /// </summary>
        internal void CalcoloNCA()
        {
            int perc = 100;
            ImponibileAttualeNCA = 0;
            ImponibilePrecedenteNCA = 0;
            ImpostaAttualeNCA = 0;
            ImpostaPrecedenteNCA = 0;
            int anno = 0;
            ListaNCA = [];
            foreach (Primanota pn in ListaPn.Where(x => x.SezionaleIVA == SezionaleNCA && x.RegistroIva == "A"))
            {
                // ListaNCA keeps every entry's links, not only the last ones. Each entry then
                // picks its own links through IdPn.
                ListaNCA = new(ListaNCA.Concat(provider.LeggiAnnoNC(pn.Id)));
                anno = pn.DataDocumento!.Value.Year;
                // An entry with no links counts its recorded lines by its own document year.
                if (ListaNCA != null && ListaNCA.Where(x => x.IdPn == pn.Id).Count() != 0)
                {
                    foreach (Model.NoteCredito item in ListaNCA.Where(x => x.IdPn == pn.Id))
                    {
                        anno = item.DataFattura.Year;
                        decimal perciva = 100;
                        decimal? imponibile = 0, imposta = 0, impcal = 0, totimp = 0;
                        foreach (Primanotaiva pniT in pn.ListaIva)
                        {
                            totimp = FunzioniNumeriche.AggiungiValore(totimp, pniT.Imponibile);
                            totimp = FunzioniNumeriche.AggiungiValore(totimp, pniT.Imposta);
                        }
                        foreach (Primanotaiva pni in pn.ListaIva)
                        {
                            impcal = 0;
                            impcal = FunzioniNumeriche.AggiungiValore(impcal, pni.Imponibile);
                            impcal = FunzioniNumeriche.AggiungiValore(impcal, pni.Imposta);
                            decimal impperc = FunzioniNumeriche.Arrotonda(((((impcal * perc) / totimp)).Value), 2);
                            perciva = FunzioniNumeriche.Arrotonda(perciva - impperc, 2);
                            if (perciva < 0)
                                impperc += perciva;
                            decimal impstorno = FunzioniNumeriche.Arrotonda((((item.ImportoFatturaNC * impperc) / 100)), 2);
                            if (item.ImportoFatturaNC == totimp)
                            {
                                imposta = pni.Imposta;
                                imponibile = pni.Imponibile;
                            }
                            else
                            {
                                imposta = Libreria.Varie.CalcoloImposta(impstorno, pni.CodiceIva!, true);
                                imponibile = (impstorno - imposta);
                            }
                            if (anno == Esercizio)
                            {
                                ImponibileAttualeNCA += FunzioniNumeriche.ToDecimal(imponibile);
                                ImpostaAttualeNCA += FunzioniNumeriche.ToDecimal(imposta);
                            }
                            else if (anno == Esercizio - 1)
                            {
                                ImponibilePrecedenteNCA += FunzioniNumeriche.ToDecimal(imponibile);
                                ImpostaPrecedenteNCA += FunzioniNumeriche.ToDecimal(imposta);
                            }
                        }
                    }
                }
                else
                {
                    foreach (Primanotaiva pni in pn.ListaIva)
                    {
                        if (anno == Esercizio)
                        {
                            ImponibileAttualeNCA += FunzioniNumeriche.ToDecimal(pni.Imponibile);
                            ImpostaAttualeNCA += FunzioniNumeriche.ToDecimal(pni.Imposta);
                        }
                        else if (anno == Esercizio - 1)
                        {
                            ImponibilePrecedenteNCA += FunzioniNumeriche.ToDecimal(pni.Imponibile);
                            ImpostaPrecedenteNCA += FunzioniNumeriche.ToDecimal(pni.Imposta);
                        }
                    }
                }
            }
            ImponibileTotaleNCA = ImponibileAttualeNCA + ImponibilePrecedenteNCA;
            ImpostaTotaleNCA = ImpostaAttualeNCA + ImpostaPrecedenteNCA;
            TotaleNCA = ImponibileTotaleNCA + ImpostaTotaleNCA;
            // Recomputes the purchase balance even though that balance does not use the NCA
            // totals, so the shared Quadratura fields switch to the purchase side.
            QuadraturaAcquisti();
        }
        /// <summary>
        /// Purchases minus current-year payments, minus the year-end open amounts. Figures of
        /// methods not yet run still hold their last values, which are 0 before the first run.
        /// </summary>
        internal void QuadraturaAcquisti()
        {
            QuadraturaImponibile = ImponibileAcquisti;
            QuadraturaImposta = ImpostaAcquisti;
            QuadraturaImponibile -= ImponibileAttualePagamenti;
            QuadraturaImposta -= ImpostaAttualePagamenti;
            QuadraturaImponibile -= ImponibileSospesiAcquisti;
            QuadraturaImposta -= ImpostaSospesiAcquisti;
            if (UCQI != null)
            {
                if (QuadraturaImponibile != 0)
                    UCQI.txtImponibileA.Foreground = (System.Windows.Media.Brush)Brushes.Red;
                else
                    UCQI.txtImponibileA.Foreground = (System.Windows.Media.Brush)Brushes.Black;
                if (QuadraturaImposta != 0)
                    UCQI.txtImpostaA.Foreground = (System.Windows.Media.Brush)Brushes.Red;
                else
                    UCQI.txtImpostaA.Foreground = (System.Windows.Media.Brush)Brushes.Black;
            }
        }
        /// <summary>
        /// Set by the view that shows the figures. While it is null, the balance routines compute
        /// without colouring.
        /// </summary>
        public UCQuadraIvaCassa? UCQI = null!;
        /// <summary>
        /// Raises the event only when there are subscribers, so a change notification before any
        /// binding is a no-op.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
