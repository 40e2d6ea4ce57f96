/*
 * Works as the WPF view-model behind the Intrastat screens. It holds the selected company,
 * activity, year, month, model and operation type, raises PropertyChanged when a bound value is
 * assigned, and loads data through the injected IntrastatProvider. The constructor fills the
 * lookup lists from GestoreTabelle codes and fixed entries, and wraps the nomenclature and CPA
 * 2008 tables in default collection views whose filters are rebuilt when the search fields change.
 * The usual sequence is construction, then ImpostaAzienda to fix year and month and read the
 * activities, then SceltaAttivita to pick the annual data, then LeggiIntrastat to read the
 * records. RichiamoEsterno switches the screen to a mode tied to one prima nota entry, and from
 * then on LeggiAttivita and LeggiIntrastat follow that entry's ids instead of the screen filters.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Intrastat.DataAccess;
using Intrastat.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPDF;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;

namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : INotifyPropertyChanged
    {
        #region Variabili

        #region Lista User Control Intrastat
        /// <summary>
        /// Stack order means Pop returns the most recently pushed control first.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Assigned once by the constructor; activities, records, states, nomenclature and CPA 2008
        /// entries are all read through it.
        /// </summary>
        private IntrastatProvider provider;
        /// <summary>
        /// The only screen control created in the constructor; SceltaAttivita and
        /// CtrListaOperazioni check it for null before touching its controls, while RichiamoEsterno
        /// uses it directly.
        /// </summary>
        public UCIntrastat UCI;
        /// <summary>
        /// The remaining screen controls are not created in the constructor, so they hold null
        /// until assigned.
        /// </summary>
        public UCIntrastatGestione UCIG;
        public UCIntrastatCessioneBeni UCICB;
        public UCIntrastatCessioneBeniRettifiche UCICBR;
        public UCIntrastatCessioneBeniCallofStock UCICBC;
        public UCIntrastatCessioneServizi UCICS;
        public UCIntrastatCessioneServiziRettifiche UCICSR;
        public UCIntrastatAcquistiBeni UCIAB;
        public UCIntrastatAcquistiBeniRettifiche UCIABR;
        public UCIntrastatAcquistiServizi UCIAS;
        public UCIntrastatAcquistiServiziRettifiche UCIASR;
        public UCIntrastatStampa UCIS;
        #endregion

        #region Area 1
        private Aziende aziendacorrente;
        private ObservableCollection<Aziende> listaaziende;
        private Aziendeattivita attivitacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        /// <summary>
        /// Annual data of the chosen activity for AnnoCorrente; SceltaAttivita sets it, or resets
        /// it to an empty object when no activity is chosen.
        /// </summary>
        private Aziendeattivitadatiannuali datiannuali;
        private Intrastat.Model.Intrastat intrastatcorrente;
        private ObservableCollection<Intrastat.Model.Intrastat> listaintrastat;
        private Nomenclaturaintra nomenclatura;
        private Cpa2008 cpa2008;
        /// <summary>
        /// Not filled in the constructor; ListaNomenclatura holds every year, and the view filter
        /// narrows it by EsercizioNomenclatura.
        /// </summary>
        private ObservableCollection<Nomenclaturaintra> listanomenclaturaanno;
        #endregion
        #region Area 2
        // Stampa
        private int mesestampa;
        private int annostampa;
        private string modellostampa;
        private string periodostampa;
        private string tipofilestampa;
        private ToolTip tooltip = new ToolTip();
        private int numerofilestampa;
        private DateTime datastampa;
        private string messaggiocreafile;
        private ObservableCollection<IntrastatStampa> elencointra;

        //Intrastat PDF stampati
        private string nomepdf;
        public MergePdf PdfIntra;

        private int mesemodello;
        private int trimestremodello;
        private string partitaivaobbligato;
        private string filetelematico;
        private Studio studiocorrente;

        private int numeroriferimentofile;
        private int mesecorrente;
        private int annocorrente;
        private string modellocorrente;
        private string operazionecorrente;
        private bool swus;
        private bool swstatitico;

        // Tabella nomenclatura
        public ICollectionView ListaNomenclatureView;
        /// <summary>
        /// Starts at the calendar year, but the constructor sets no Filter, so the year restriction
        /// only takes effect once EsercizioNomenclatura or DescrizioneNomenclatura is assigned.
        /// </summary>
        private int esercizionomenclatura = DateTime.Today.Year;
        /// <summary>
        /// Null or empty means ListaNomenclatureViewFiltro applies no description test.
        /// </summary>
        private string descrizionenomenclatura = null;

        // Tabella cpa2008
        public ICollectionView ListaCpa2008View;
        /// <summary>
        /// Null or empty means ListaCpa2008ViewFiltro keeps every non-null item.
        /// </summary>
        private string descrizionecpa2008 = null;
        #endregion
        #region Area 3

        // Subentro dalla Prima nota
        public bool swRichiamoEsterno { get; set; }
        /// <summary>
        /// Set by RichiamoEsterno; while swRichiamoEsterno is true, LeggiIntrastat reads only the
        /// records of this id.
        /// </summary>
        public int IdPrimanota { get; set; }
        /// <summary>
        /// In external mode LeggiAttivita selects the activity with this id instead of the first
        /// one.
        /// </summary>
        public int IdAttivitaPrimanota { get; set; }
        public string PartitaIvaPrimaNota { get; set; }
        public string ComunePrimaNota { get; set; }
        public string ModelloPrimaNota { get; set; }
        public int IdCliforPrimaNota { get; set; }
        public decimal? TotalePrimaNota { get; set; }
        #endregion

        #endregion

        #region Proprieta

        // Comandi
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        /// <summary>
        /// CalcoloEsercizio reads EsercizioCorrente from this object, so it must be set before
        /// ImpostaAzienda or SceltaAttivita run; the constructor loads it from
        /// InfoGlobali.IdAziendaCorrente.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                // The notification is raised on every assignment, even when the same value is
                // assigned again; the other notifying properties follow the same pattern.
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }

        public Intrastat.Model.Intrastat IntrastatCorrente
        {
            get { return intrastatcorrente; }
            set
            {
                intrastatcorrente = value;
                OnPropertyChanged("IntrastatCorrente");
            }
        }

        public ObservableCollection<Intrastat.Model.Intrastat> ListaIntrastat
        {
            get { return listaintrastat; }
            set
            {
                listaintrastat = value;
                OnPropertyChanged("ListaIntrastat");
            }
        }

        public Nomenclaturaintra Nomenclatura
        {
            get { return nomenclatura; }
            set
            {
                nomenclatura = value;
                OnPropertyChanged("Nomenclatura");
            }
        }

        public Cpa2008 Cpa2008
        {
            get { return cpa2008; }
            set
            {
                cpa2008 = value;
                OnPropertyChanged("Cpa2008");
            }
        }

        /// <summary>
        /// Auto-property without notification; the default view is built once from this instance in
        /// the constructor, so assigning a new collection later would leave ListaNomenclatureView
        /// on the old one.
        /// </summary>
        public ObservableCollection<Nomenclaturaintra> ListaNomenclatura { get; set; }

        public ObservableCollection<Nomenclaturaintra> ListaNomenclaturaAnno
        {
            get { return listanomenclaturaanno; }
            set
            {
                listanomenclaturaanno = value;
                OnPropertyChanged("ListaNomenclaturaAnno");
            }
        }

        /// <summary>
        /// Same rule as ListaNomenclatura: ListaCpa2008View stays tied to the instance loaded in
        /// the constructor.
        /// </summary>
        public ObservableCollection<Cpa2008> ListaCpa2008 { get; set; }

        /// <summary>
        /// These lookup lists raise no change notification, so RichiamoEsterno and
        /// CtrListaOperazioni set the combo ItemsSource directly after replacing ListaModelli or
        /// ListaOperazioni.
        /// </summary>
        public ObservableCollection<Tabelle> ListaModelli { get; set; }
        public ObservableCollection<Tabelle> ListaOperazioni { get; set; }
        public ObservableCollection<Tabelle> ListaOperazioniAcquisti { get; set; }
        /// <summary>
        /// Five entries including call of stock; CtrListaOperazioni copies it into ListaOperazioni
        /// only for cessioni models from 2022 on.
        /// </summary>
        public ObservableCollection<Tabelle> ListaOperazioniCessioni2022 { get; set; }
        public ObservableCollection<Model.Comuni> ListaComuni { get; set; }
        public ObservableCollection<Tabelle> ListaNatura { get; set; }
        public ObservableCollection<Tabelle> ListaNaturaA { get; set; }
        public ObservableCollection<Tabelle> ListaNaturaB { get; set; }
        public ObservableCollection<Tabelle> ListaNaturaBA { get; set; }
        public ObservableCollection<Tabelle> ListaConsegna { get; set; }
        public ObservableCollection<Tabelle> ListaConsegna2010 { get; set; }
        public ObservableCollection<Tabelle> ListaConsegna2022 { get; set; }
        public ObservableCollection<Tabelle> ListaTrasporto { get; set; }
        public ObservableCollection<Province> ListaProvince { get; set; }
        public ObservableCollection<Tabelle> ListaErogazione { get; set; }
        public ObservableCollection<Tabelle> ListaIncasso { get; set; }

        #region Stampa
        public ObservableCollection<Tabelle> ListaModelliStampa { get; set; }
        public ObservableCollection<Tabelle> ListaPeriodo { get; set; }
        public ObservableCollection<Tabelle> ListaTipoFile { get; set; }
        public ObservableCollection<Tabelle> ListaUfficioDogane { get; set; }
        public ObservableCollection<Tabelle> ListaCallofStock { get; set; }

        public int MeseStampa
        {
            get { return mesestampa; }
            set
            {
                mesestampa = value;
                OnPropertyChanged("MeseStampa");
            }
        }

        public int AnnoStampa
        {
            get { return annostampa; }
            set
            {
                annostampa = value;
                OnPropertyChanged("AnnoStampa");
            }
        }

        public string ModelloStampa
        {
            get { return modellostampa; }
            set
            {
                modellostampa = value;
                OnPropertyChanged("ModelloStampa");
            }
        }

        public string PeriodoStampa
        {
            get { return periodostampa; }
            set
            {
                periodostampa = value;
                OnPropertyChanged("PeriodoStampa");
            }
        }

        public string TipoFileStampa
        {
            get { return tipofilestampa; }
            set
            {
                tipofilestampa = value;
                OnPropertyChanged("TipoFileStampa");
            }
        }

        public int NumeroFileStampa
        {
            get { return numerofilestampa; }
            set
            {
                numerofilestampa = value;
                OnPropertyChanged("NumeroFileStampa");
            }
        }

        public DateTime DataStampa
        {
            get { return datastampa; }
            set
            {
                datastampa = value;
                OnPropertyChanged("DataStampa");
            }
        }

        public string MessaggioCreaFile
        {
            get { return messaggiocreafile; }
            set
            {
                messaggiocreafile = value;
                OnPropertyChanged("MessaggioCreaFile");
            }
        }

        public ObservableCollection<IntrastatStampa> ElencoIntra
        {
            get { return elencointra; }
            set
            {
                elencointra = value;
                OnPropertyChanged("ElencoIntra");
            }
        }



        // Intrastat PDF stampati
        public string NomePdf
        {
            get { return nomepdf; }
            set
            {
                nomepdf = value;
                OnPropertyChanged("NomePdf");
            }
        }

        // fine stampa
        #endregion

        public int MeseModello
        {
            get { return mesemodello; }
            set
            {
                mesemodello = value;
                OnPropertyChanged("MeseModello");
            }
        }

        public int TrimestreModello
        {
            get { return trimestremodello; }
            set
            {
                trimestremodello = value;
                OnPropertyChanged("TrimestreModello");
            }
        }

        public string PartitaIvaObbligato
        {
            get { return partitaivaobbligato; }
            set
            {
                partitaivaobbligato = value;
                OnPropertyChanged("PartitaIvaObbligato");
            }
        }

        public string FileTelematico
        {
            get { return filetelematico; }
            set
            {
                filetelematico = value;
                OnPropertyChanged("FileTelematico");
            }
        }

        public Studio StudioCorrente
        {
            get { return studiocorrente; }
            set
            {
                studiocorrente = value;
                OnPropertyChanged("StudioCorrente");
            }
        }

        public int NumeroRiferimentoFile
        {
            get { return numeroriferimentofile; }
            set
            {
                numeroriferimentofile = value;
                OnPropertyChanged("NumeroRiferimentoFile");
            }
        }

        /// <summary>
        /// Zero is assigned by ImpostaAzienda when the year is not the current calendar year, and
        /// the value goes unchanged to provider.GetIntrastat.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        /// <summary>
        /// Assigning a year does not reload DatiAnnuali; SceltaAttivita must run to match the
        /// annual data to the new year.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        /// <summary>
        /// CtrListaOperazioni calls StartsWith on this value, so a model must be chosen before it
        /// runs; ImpostaAzienda resets it to null.
        /// </summary>
        public string ModelloCorrente
        {
            get { return modellocorrente; }
            set
            {
                modellocorrente = value;
                OnPropertyChanged("ModelloCorrente");
            }
        }

        /// <summary>
        /// "T" matches the Tutti entry present in both operation lists; RichiamoEsterno assigns
        /// null, which matches the Normale entry whose Codice is null.
        /// </summary>
        public string OperazioneCorrente
        {
            get { return operazionecorrente; }
            set
            {
                operazionecorrente = value;
                OnPropertyChanged("OperazioneCorrente");
            }
        }

        public bool swUS
        {
            get { return swus; }
            set
            {
                swus = value;
                OnPropertyChanged("swUS");
            }
        }

        public bool swStatitico
        {
            get { return swstatitico; }
            set
            {
                swstatitico = value;
                OnPropertyChanged("swStatitico");
            }
        }

        public int EsercizioNomenclatura
        {
            get { return esercizionomenclatura; }
            set
            {
                esercizionomenclatura = value;
                // Assigning a new Predicate makes the view re-evaluate every item with the new
                // year; ListaNomenclatureView must already exist, which the constructor
                // guarantees.
                ListaNomenclatureView.Filter = new Predicate<object>(ListaNomenclatureViewFiltro);
                OnPropertyChanged("EsercizioNomenclatura");
            }
        }

        public string DescrizioneNomenclatura
        {
            get { return descrizionenomenclatura; }
            set
            {
                descrizionenomenclatura = value;
                ListaNomenclatureView.Filter = new Predicate<object>(ListaNomenclatureViewFiltro);
                OnPropertyChanged("DescrizioneNomenclatura");
            }
        }

        /// <summary>
        /// An item passes only when its Anno equals EsercizioNomenclatura and, if a description is
        /// typed, its Descrizione contains that text after both sides are upper-cased. Example:
        /// year 2023 with text "lat" keeps a 2023 item described "Latte" but drops an item with the
        /// same description whose Anno is 2022.
        /// </summary>
        private bool ListaNomenclatureViewFiltro(object item)
        {
            var voce = (Nomenclaturaintra)item;

            //item is null. filter all
            if (voce == null)
                return false;

            // esercizio
            if (voce.Anno != this.EsercizioNomenclatura)
                return false;

            // descrizione
            if (!string.IsNullOrEmpty(this.DescrizioneNomenclatura) && !voce.Descrizione.ToUpper().Contains(this.DescrizioneNomenclatura.ToUpper()))
                return false;

            return true;
        }

        public string DescrizioneCpa2008
        {
            get { return descrizionecpa2008; }
            set
            {
                descrizionecpa2008 = value;
                // Rebuilding the predicate refreshes the view so the new description text is
                // applied immediately.
                ListaCpa2008View.Filter = new Predicate<object>(ListaCpa2008ViewFiltro);
                OnPropertyChanged("DescrizioneCpa2008");
            }
        }

        /// <summary>
        /// Unlike the nomenclature filter there is no year test; only the description is compared,
        /// upper-casing both sides so the match ignores case.
        /// </summary>
        private bool ListaCpa2008ViewFiltro(object item)
        {
            var voce = (Cpa2008)item;

            //item is null. filter all
            if (voce == null)
                return false;

            // descrizione
            if (!string.IsNullOrEmpty(this.DescrizioneCpa2008) && !voce.Descrizione.ToUpper().Contains(this.DescrizioneCpa2008.ToUpper()))
                return false;

            return true;
        }
        #endregion

        public event PropertyChangedEventHandler PropertyChanged;

        #region Costruttore

        /// <summary>
        /// Order matters here: the lookup tables and the two source collections are loaded before
        /// their default views are taken, and AziendaCorrente is read last through
        /// InfoGlobali.IdAziendaCorrente.Value, which throws if that nullable id has no value.
        /// </summary>
        public IntrastatVVM(IntrastatProvider provider)
        {
            this.provider = provider;

            // UCI receives this instance before any list is filled, and later methods that touch
            // its controls rely on it existing.
            UCI = new UCIntrastat(this);
            swRichiamoEsterno = false;

            // Models come from table code 120 ordered by description; RichiamoEsterno later
            // narrows this list by the first letter of the model.
            ListaModelli = GestoreTabelle.GetTabelle(120, OrdineTabelle.Descrizione);

            // A null Codice stands for the normal operation, "+" and "-" for positive and negative
            // adjustments, and "C" for call of stock; "T" selects every operation.
            ListaOperazioniCessioni2022 = new ObservableCollection<Tabelle>();
            ListaOperazioniCessioni2022.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaOperazioniCessioni2022.Add(new Tabelle() { Codice = null, Descrizione = "Normale" });
            ListaOperazioniCessioni2022.Add(new Tabelle() { Codice = "+", Descrizione = "Rettifica positiva" });
            ListaOperazioniCessioni2022.Add(new Tabelle() { Codice = "-", Descrizione = "Rettifica negativa" });
            ListaOperazioniCessioni2022.Add(new Tabelle() { Codice = "C", Descrizione = "Call of stock" });

            // Same entries as the 2022 cessioni list without the call-of-stock code.
            ListaOperazioniAcquisti = new ObservableCollection<Tabelle>();
            ListaOperazioniAcquisti.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaOperazioniAcquisti.Add(new Tabelle() { Codice = null, Descrizione = "Normale" });
            ListaOperazioniAcquisti.Add(new Tabelle() { Codice = "+", Descrizione = "Rettifica positiva" });
            ListaOperazioniAcquisti.Add(new Tabelle() { Codice = "-", Descrizione = "Rettifica negativa" });

            ListaNatura = GestoreTabelle.GetTabelle(121, OrdineTabelle.Descrizione);
            ListaNaturaA = GestoreTabelle.GetTabelle(154, OrdineTabelle.Descrizione);
            ListaNaturaB = GestoreTabelle.GetTabelle(155, OrdineTabelle.Descrizione);

            ListaConsegna = GestoreTabelle.GetTabelle(122, OrdineTabelle.Descrizione);
            // Reordered by Sottotipo and then Codice, replacing the description order that
            // GetTabelle applied.
            ListaConsegna = new ObservableCollection<Tabelle>(ListaConsegna.OrderBy(x => x.Sottotipo).ThenBy(y => y.Codice));
            // The 2010 list drops DAP and DPU and the 2022 list drops DAF, DES, DEQ and DDU; both
            // are filtered from the reordered list, so they keep the Sottotipo and Codice order.
            ListaConsegna2010 = new ObservableCollection<Tabelle>(ListaConsegna.Where(x => x.Codice != "DAP" && x.Codice != "DPU"));
            ListaConsegna2022 = new ObservableCollection<Tabelle>(ListaConsegna.Where(x => x.Codice != "DAF" && x.Codice != "DES" && x.Codice != "DEQ" && x.Codice != "DDU"));
            ListaTrasporto = GestoreTabelle.GetTabelle(123, OrdineTabelle.Descrizione);
            ListaErogazione = GestoreTabelle.GetTabelle(124, OrdineTabelle.Descrizione);
            ListaIncasso = GestoreTabelle.GetTabelle(125, OrdineTabelle.Descrizione);
            // Print selections: the model letter A or C, the covered part of the quarter as 1, 2
            // or 3 months, and the output format E or I.
            ListaModelliStampa = new ObservableCollection<Tabelle>();
            ListaModelliStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Acquisti" });
            ListaModelliStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Cessioni" });

            ListaPeriodo = new ObservableCollection<Tabelle>();
            ListaPeriodo.Add(new Tabelle() { Codice = "1", Descrizione = "Solo primo mese" });
            ListaPeriodo.Add(new Tabelle() { Codice = "2", Descrizione = "Primo e secondo mese" });
            ListaPeriodo.Add(new Tabelle() { Codice = "3", Descrizione = "Trimestre completo" });

            ListaTipoFile = new ObservableCollection<Tabelle>();
            ListaTipoFile.Add(new Tabelle() { Codice = "E", Descrizione = "Entratel" });
            ListaTipoFile.Add(new Tabelle() { Codice = "I", Descrizione = "Intrastat" });

            ListaUfficioDogane = GestoreTabelle.GetTabelle(119, OrdineTabelle.Descrizione);
            ListaCallofStock = GestoreTabelle.GetTabelle(157, OrdineTabelle.Descrizione);

            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaNomenclatura = provider.GetNomenclatura();
            ListaCpa2008 = provider.GetCpa2008();

            // Default views are shared by every control bound to the same collection, so the
            // filters set by the search properties apply wherever these tables are shown.
            ListaNomenclatureView = CollectionViewSource.GetDefaultView(ListaNomenclatura);
            ListaCpa2008View = CollectionViewSource.GetDefaultView(ListaCpa2008);

            ListaProvince = RicercaComuneProvider.ListaProvince;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
        }
        #endregion

        #region Metodi

        /// <summary>
        /// Example: with EsercizioCorrente 2023 and today in 2024, AnnoCorrente becomes 2023 and
        /// MeseCorrente 0; if today is in 2023, MeseCorrente keeps today's month.
        /// </summary>
        public void ImpostaAzienda()
        {
            // Carica elenco attivita
            AnnoCorrente = CalcoloEsercizio();
            MeseCorrente = DateTime.Today.Month;
            if (AnnoCorrente != DateTime.Today.Year)
                MeseCorrente = 0;

            // Activities are read after the year is fixed; this call does not choose DatiAnnuali,
            // which SceltaAttivita does.
            LeggiAttivita();

            // imposta valori di default
            ModelloCorrente = null;
            OperazioneCorrente = "T";

        }

        /// <summary>
        /// Takes the first activity with a non-zero id, or null if there is none. In external mode
        /// it replaces that with the activity whose id is IdAttivitaPrimanota, and First throws if
        /// no loaded activity has that id.
        /// </summary>
        internal void LeggiAttivita()
        {
            // Carica elenco attivita
            ListaAttivita = provider.CaricaAttivita();
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
            if (swRichiamoEsterno)
                AttivitaCorrente = ListaAttivita.First(x => x.Id == IdAttivitaPrimanota);

        }


        /// <summary>
        /// Returns the company's EsercizioCorrente unless it is null or zero, in which case it
        /// falls back to the calendar year from DateTime.Now; AziendaCorrente must not be null.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            else
                return AziendaCorrente.EsercizioCorrente.Value;

        }

        /// <summary>
        /// An activity with Id 0 is treated like no selection: DatiAnnuali becomes an empty object
        /// and the year is recalculated. When the year exists, DatiAnnuali takes the first matching
        /// entry from ListaEsercizi.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (AttivitaCorrente is not null && AttivitaCorrente.Id != 0)
            {
                // The chosen year must have annual data for the activity. If it does not, the year
                // goes back to the company's fiscal year, and DatiAnnuali keeps bridator previous
                // value.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == AnnoCorrente).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    AnnoCorrente = CalcoloEsercizio();
                    if (UCI != null)
                        UCI.txtPeriodo.Focus();
                }
                else
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == AnnoCorrente);
            }
            else
            {
                // A fresh empty object instead of null, so bindings on DatiAnnuali fields still
                // have a source.
                DatiAnnuali = new Aziendeattivitadatiannuali();
                AnnoCorrente = CalcoloEsercizio();
            }

            if (UCI != null)
                UCI.txtPeriodo.Focus();
        }

        /// <summary>
        /// ListaComuni is reloaded for AnnoCorrente before the records are read. In external mode
        /// only IdPrimanota is used, and the activity, period, model and operation filters are
        /// ignored; otherwise AttivitaCorrente must be non-null.
        /// </summary>
        public void LeggiIntrastat()
        {
            ListaComuni = provider.GetStati(AnnoCorrente);

            if (swRichiamoEsterno)
                ListaIntrastat = provider.GetIntrastat(IdPrimanota);
            else
                ListaIntrastat = provider.GetIntrastat(AttivitaCorrente.Id, AnnoCorrente, MeseCorrente, ModelloCorrente, OperazioneCorrente);
        }


        /// <summary>
        /// Picks the operation list. Years from 2022 on with a model not starting with "A" and not
        /// equal to "CS" get the five-entry list with call of stock, and every other case gets the
        /// four-entry list. Example: AnnoCorrente 2023 with ModelloCorrente "CS" gets the acquisti
        /// list, and 2021 gets it for any model. A copy is assigned, so later edits to
        /// ListaOperazioni leave the source lists unchanged.
        /// </summary>
        internal void CtrListaOperazioni()
        {
            if (ListaOperazioniAcquisti is not null || ListaOperazioniCessioni2022 is not null)
            {
                // correzioni elenco operazioni
                //ho variato la lista delle operazioni in funzione della data (01/01/2022)
                if ((AnnoCorrente >= 2022 && !ModelloCorrente.StartsWith("A")) && ModelloCorrente != "CS")
                    ListaOperazioni = new ObservableCollection<Tabelle>(ListaOperazioniCessioni2022);
                else
                    ListaOperazioni = new ObservableCollection<Tabelle>(ListaOperazioniAcquisti);

                if (UCI != null)
                {
                    // The combo is rebound by hand because ListaOperazioni raises no change
                    // notification.
                    UCI.cmbOperazioni.ItemsSource = null;
                    UCI.cmbOperazioni.ItemsSource = ListaOperazioni;
                }
            }
        }

        /// <summary>
        /// Puts the screen in prima nota mode. It stores the entry data, fixes year and month,
        /// keeps only the models whose Codice starts with the first character of modello, loads the
        /// entry's records and disables the company, activity and period inputs. modello must have
        /// at least one character for Substring(0, 1), and UCI must exist.
        /// </summary>
        public void RichiamoEsterno(int idpriman, int idattivita, string partitaiva, string comune, int esercizio, int mese, string modello, int idclifor, decimal? totale)
        {
            swRichiamoEsterno = true;

            IdPrimanota = idpriman;
            IdAttivitaPrimanota = idattivita;
            PartitaIvaPrimaNota = partitaiva;
            ComunePrimaNota = comune;

            AnnoCorrente = esercizio;
            MeseCorrente = mese;
            ModelloPrimaNota = modello;
            IdCliforPrimaNota = idclifor;
            TotalePrimaNota = totale;

            // Null selects the Normale entry; in this mode LeggiIntrastat does not use the
            // operation.
            OperazioneCorrente = null;

            // The narrowing builds on the current list, so a second call filters the already
            // narrowed models and does not restore the full table.
            ListaModelli = new ObservableCollection<Tabelle>(ListaModelli.Where(x => x.Codice.StartsWith(modello.Substring(0, 1))));

            UCI.cmbModello.ItemsSource = null;
            UCI.cmbModello.ItemsSource = ListaModelli;
            ModelloCorrente = modello;
            // Runs after swRichiamoEsterno and IdPrimanota are set, so the records are read by
            // prima nota id.
            LeggiIntrastat();
            // Company, activity and period are locked because the prima nota entry fixes them.
            UCI.cmbAzienda.IsEnabled = false;
            UCI.cmbAttivita.IsEnabled = false;
            UCI.txtPeriodo.IsEnabled = false;
        }

        /// <summary>
        /// First requires a record with activity, year, month, model type and a non-zero
        /// Progressivo. Then any adjustment (TipoOperazione set and not "C") with neither a
        /// reference month nor a reference quarter forces false, except for models CS and AS.
        /// Example: TipoOperazione "+" with MeseRiferimento 3 keeps the first result, while both
        /// references empty on a model other than CS or AS gives false.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool swOk = false;
            if (IntrastatCorrente != null && IntrastatCorrente.IdAttivita != 0 && IntrastatCorrente.Esercizio != 0 && IntrastatCorrente.Mese != 0 && !string.IsNullOrEmpty(IntrastatCorrente.TipoModello) && !FunzioniNumeriche.IsNullOrZero(IntrastatCorrente.Progressivo))
                swOk = true;

            // CONTROLLO DATI OBBLIGATORI PER LE OPERAZIONI DI RETTIFICA
            if (IntrastatCorrente?.TipoOperazione is not null && IntrastatCorrente.TipoOperazione != "C" &&
                FunzioniNumeriche.IsNullOrZero(IntrastatCorrente.MeseRiferimento) &&
                FunzioniNumeriche.IsNullOrZero(IntrastatCorrente.TrimestreRiferimento) &&
                IntrastatCorrente.TipoModello != "CS" && IntrastatCorrente.TipoModello != "AS")
                swOk = false;

            return swOk;
        }

        /// <summary>
        /// False when no record is selected or the selected one has Id 0.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool swOk = true;
            if (IntrastatCorrente is null || IntrastatCorrente.Id == 0)
                swOk = false;

            return swOk;
        }

        #endregion

    }
}
