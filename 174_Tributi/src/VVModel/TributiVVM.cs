/*
 * Backs the WPF pages that list, edit, duplicate and delete tax entries (Model.Tributi) and their
 * usages (Tributiutilizzo), and that run the ravvedimento, COVID instalment and print flows. Every
 * read and write goes through the TributiProvider passed to the constructor. Pages are pushed onto
 * and popped off the ListaUC stack through InfoPage, and each page binds back to this same
 * instance. ItemCorrente and UtilizzoCorrente hold the entry and the usage under edit, and the
 * commands that act on them are created when their page opens and disposed when it closes, so a
 * page must be shown before its command predicates run. The filter properties feed CaricaTributi,
 * which reloads the list whenever the edit or ravvedimento page closes.
 */
using Controlli;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.Ravvedimento;
using Main.DataAccess;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Input;
using Tributi.DataAccess;
using Tributi.Model;
using System.Windows.Controls;
using Main;

namespace Tributi.VVModel
{
	public class TributiVVM : INotifyPropertyChanged
	{
		private ObservableCollection<Tabelle> listafiltrodc;
		private string filtrodc;
		private bool swstampadettagliata;
		private ObservableCollection<DatoStampa> datistampa;
		private ObservableCollection<DettaglioStampa> dettaglistampa;
		/// <summary>
		/// Stack of open pages, shared with InfoPage: VediPage pushes onto it, EsciPage pops from
		/// it, and VediPageGestione reads the top with Peek. It is never assigned here, so the
		/// hosting view must set it before any page is opened.
		/// </summary>
		public Stack<UserControl> ListaUC;
		private Aziende aziendacorrente;
        private Aziende aziendastampa;
		private ObservableCollection<Aziende> listaaziende;
		private int mesecorrente;
		private int damesestampa;
		private int amesestampa;
		private int annocorrente;
		private int daannostampa;
		private int aannostampa;
		private ObservableCollection<Tabf24> listacodicif24tipo;
        private string sedefiltro;
	    private string tributofiltro;
        private string tributostampa;
        private string matricolafiltro;
        private bool swresiduozerofiltro;
        private Model.Tributi itemcorrente;
        private TributiProvider provider;
        private ObservableCollection<Model.Tributi> listatributi;
        private ObservableCollection<Model.Tributi> listaaltritributi;
        private Tributiutilizzo utilizzocorrente;
        private Model.Tributi tributoravvedimento;
        private decimal importoravvedimento;
        private string sezioneravvedimento;
        private ObservableCollection<Model.Tributi> listatributiresidui;
        private DateTime datascadenza;
        private DateTime dataravvedimento;
        private ObservableCollection<Tassi> listaravvedimento;
        private decimal interessiravvedimento;
        private string codiceinteressiravvedimento;
        private decimal aliquotasanzioneravvedimento;
        private decimal sanzioneravvedimento;
        private string codicesanzioneravvedimento;
        private int meseravvedimento;
        private int annoravvedimento;
		private int mesefineduplicazione;
		private int annofineduplicazione;
		private int ratecovid;
		private int meseratecovid;
		private int annoratecovid;
        private string tipotributofiltro = null;
        private string tipotributostampa = null;
        private string tipoimportofiltro = "T";
        /// <summary>
        /// "T" matches the "Tutte" entry of ListaTipiProvenienza built in the constructor, so the
        /// list starts unfiltered by provenance.
        /// </summary>
        private string tipoprovenienzafiltro = "T";
        /// <summary>
        /// Tells provider.Aggiorna whether the entry is inserted or updated. Aggiungi and
        /// AggiungiTributo set it to true and Modifica sets it to false.
        /// </summary>
        public bool NuovoItem = false;
        /// <summary>
        /// Snapshot of the usage taken when its page opens, before any edit. AggiornaUtilizzo and
        /// CancellaUtilizzo hand it to the provider together with, or instead of, the edited
        /// object.
        /// </summary>
        private Tributiutilizzo cloneutilizzo = null;

		public ObservableCollection<Tabelle> ListaFiltroDC
		{
			get
			{
				return listafiltrodc;
			}
			set
			{
				listafiltrodc = value;
				OnPropertyChanged("ListaFiltroDC");
			}
		}

		public string FiltroDC
		{
			get
			{
				return filtrodc;
			}
			set
			{
				filtrodc = value;
				OnPropertyChanged("FiltroDC");
			}
		}

		public bool swStampaDettagliata
		{
			get
			{
				return swstampadettagliata;
			}
			set
			{
				swstampadettagliata = value;
				OnPropertyChanged("swStampaDettagliata");
			}
		}

		public ObservableCollection<DatoStampa> DatiStampa
		{
			get
			{
				return datistampa;
			}
			set
			{
				datistampa = value;
				OnPropertyChanged("DatiStampa");
			}
		}

		public ObservableCollection<DettaglioStampa> DettagliStampa
		{
			get
			{
				return dettaglistampa;
			}
			set
			{
				dettaglistampa = value;
				OnPropertyChanged("DettagliStampa");
			}
		}

		public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoUtilizzoCommand { get; private set; }
        public DelegateCommand AggiornaUtilizzoCommand { get; private set; }
        public DelegateCommand CancellaUtilizzoCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Null is ignored, so the previous company stays selected. A non-null value also rewrites
        /// the global company id, narrowed to short, before calling AggiornaUtenti, and only then
        /// raises the change notification.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                if (value != null)
                {
                    aziendacorrente = value;
                    CambioAziendaProvider c = new CambioAziendaProvider();
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    c.AggiornaUtenti();
                    OnPropertyChanged("AziendaCorrente");
                }
            }
        }

		/// <summary>
		/// As with AziendaCorrente, null is ignored. When it stays null, StampaTributi prints an
		/// empty company name.
		/// </summary>
		public Aziende AziendaStampa
		{
			get
			{
				return aziendastampa;
			}
			set
			{
                if (value != null)
                {
				    aziendastampa = value;
				    OnPropertyChanged("AziendaStampa");
                }
			}
		}

		public ObservableCollection<Aziende> ListaAziende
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

        /// <summary>
        /// Zero is treated as the whole year. Aggiungi then leaves the month unset, and
        /// StampaTributi widens the print range to months 1 to 12.
        /// </summary>
        public int MeseCorrente 
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        public int DaMeseStampa 
        {
            get
            {
                return damesestampa;
            }
            set
            {
                damesestampa = value;
                OnPropertyChanged("DaMeseStampa");
            }
        }

        public int AMeseStampa 
        {
            get
            {
                return amesestampa;
            }
            set
            {
                amesestampa = value;
                OnPropertyChanged("AMeseStampa");
            }
        }

        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public int DaAnnoStampa
        {
            get
            {
                return daannostampa;
            }
            set
            {
                daannostampa = value;
                OnPropertyChanged("DaAnnoStampa");
            }
        }

        public int AAnnoStampa
        {
            get
            {
                return aannostampa;
            }
            set
            {
                aannostampa = value;
                OnPropertyChanged("AAnnoStampa");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiTributo { get; set; }
        public ObservableCollection<Tabelle> ListaTipiTributoInput { get; set; }
       
	    public ObservableCollection<Tabelle> ListaTipiImporto { get; set; }
        public ObservableCollection<Tabelle> ListaTipiImportoInput { get; set; }
        
        public ObservableCollection<Tabelle> ListaTipiProvenienza { get; set; }
        public ObservableCollection<Tabelle> ListaProvenienzaUtilizzo { get; set; }
        
        public ObservableCollection<Tabf24> ListaCodiciF24 { get; set; }
        public ObservableCollection<Tabf24> ListaCodiciF24Tipo
        {
            get
            {
                return listacodicif24tipo;
            }
            set
            {
                listacodicif24tipo = value;
                OnPropertyChanged("ListaCodiciF24Tipo");
            }
        }
	    
        public string TipoTributoFiltro
		{
			get
			{
				return tipotributofiltro;
			}
			set
			{
				tipotributofiltro = value;
				OnPropertyChanged("TipoTributoFiltro");
			}
		}

        public string TipoTributoStampa
        {
            get
            {
               return tipotributostampa;
            }
            set
            {
                tipotributostampa = value;
				OnPropertyChanged("TipoTributoStampa");
            }
        }

        public string TipoImportoFiltro
		{
			get
			{
				return tipoimportofiltro;
			}
			set
			{
				tipoimportofiltro = value;
				OnPropertyChanged("TipoImportoFiltro");
			}
		}

        public string TipoProvenienzaFiltro
        {
            get
            {
                return tipoprovenienzafiltro;
            }
            set
            {
                tipoprovenienzafiltro = value;
                OnPropertyChanged("TipoProvenienzaFiltro");
            }
        }

        public string SedeFiltro
        {
            get
            {
                return sedefiltro;
            }
            set
            {
                sedefiltro = value;
                OnPropertyChanged("SedeFiltro");
            }
        }

        public string TributoFiltro
        {
            get
            {
                return tributofiltro;
            }
            set
            {
                tributofiltro = value;
                OnPropertyChanged("TributoFiltro");
            }
        }   
	    
        public string TributoStampa
        {
            get
            {
                return tributostampa;
            }
            set
            {
                tributostampa = value;
                OnPropertyChanged("TributoStampa");
            }
        }

        public string MatricolaFiltro
        {
            get
            {
                return matricolafiltro;
            }
            set
            {
                matricolafiltro = value;
                OnPropertyChanged("MatricolaFiltro");
            }
        }

        public bool swResiduoZeroFiltro
		{
			get
			{
				return swresiduozerofiltro;
			}
			set
			{
				swresiduozerofiltro = value;
				OnPropertyChanged("swResiduoZeroFiltro");
			}
		}

        public Model.Tributi ItemCorrente 
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

	    public ObservableCollection<Model.Tributi> ListaTributi 
        {
            get
            {
                return listatributi;
            }
            set
            {
                listatributi = value;
                OnPropertyChanged("ListaTributi");
            }
        }
        
	    public ObservableCollection<Model.Tributi> ListaAltriTributi 
        {
            get
            {
                return listaaltritributi;
            }
            set
            {
                listaaltritributi = value;
                OnPropertyChanged("ListaAltriTributi");
            }
        }

        /// <summary>
        /// Upper bound for the amount of the usage being edited. It is set in
        /// VediPageGestioneUtilizzo and read only by AbilitaAggiornaUtilizzoCommand.
        /// </summary>
        private decimal residuo { get; set; }
        
	    public Tributiutilizzo UtilizzoCorrente 
        {
            get
            {
                return utilizzocorrente;
            }
            set
            {
                utilizzocorrente = value;
                OnPropertyChanged("UtilizzoCorrente");
            }
        }

        public ObservableCollection<Tabelle> ListaSediInps { get; set; }
        public ObservableCollection<Tabelle> ListaSediInail { get; set; }
        public ObservableCollection<Tabelle> ListaRegioni { get; set; }

        public Model.Tributi TributoRavvedimento 
        {
            get
            {
                return tributoravvedimento;
            }
            set
            {
                tributoravvedimento = value;
                OnPropertyChanged("TributoRavvedimento");
            }
        }
	    public decimal ImportoRavvedimento 
        {
            get
            {
                return importoravvedimento;
            }
            set
            {
                importoravvedimento = value;
                OnPropertyChanged("ImportoRavvedimento");
            }
        }
	    public string SezioneRavvedimento 
        {
            get
            {
                return sezioneravvedimento;
            }
            set
            {
                sezioneravvedimento = value;
                OnPropertyChanged("SezioneRavvedimento");
            }
        }
	    public ObservableCollection<Model.Tributi> ListaTributiResidui 
        {
            get
            {
                return listatributiresidui;
            }
            set
            {
                listatributiresidui = value;
                OnPropertyChanged("ListaTributiResidui");
            }
        }
	    public DateTime DataScadenza 
        {
            get
            {
                return datascadenza;
            }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }
	    public DateTime DataRavvedimento 
        {
            get
            {
                return dataravvedimento;
            }
            set
            {
                dataravvedimento = value;
                OnPropertyChanged("DataRavvedimento");
            }
        }
	    public ObservableCollection<Tassi> ListaRavvedimento 
        {
            get
            {
                return listaravvedimento;
            }
            set
            {
                listaravvedimento = value;
                OnPropertyChanged("ListaRavvedimento");
            }
        }
	    public decimal InteressiRavvedimento 
        {
            get
            {
                return interessiravvedimento;
            }
            set
            {
                interessiravvedimento = value;
                OnPropertyChanged("InteressiRavvedimento");
            }
        }
	    public string CodiceInteressiRavvedimento 
        {
            get
            {
                return codiceinteressiravvedimento;
            }
            set
            {
                codiceinteressiravvedimento = value;
                OnPropertyChanged("CodiceInteressiRavvedimento");
            }
        }
	    public decimal AliquotaSanzioneRavvedimento 
        {
            get
            {
                return aliquotasanzioneravvedimento;
            }
            set
            {
                aliquotasanzioneravvedimento = value;
                OnPropertyChanged("AliquotaSanzioneRavvedimento");
            }
        }
	    public decimal SanzioneRavvedimento
        {
            get
            {
                return sanzioneravvedimento;
            }
            set
            {
                sanzioneravvedimento = value;
                OnPropertyChanged("SanzioneRavvedimento");
            }
        }
	    public string CodiceSanzioneRavvedimento 
        {
            get
            {
                return codicesanzioneravvedimento;
            }
            set
            {
                codicesanzioneravvedimento = value;
                OnPropertyChanged("CodiceSanzioneRavvedimento");
            }
        }
        public int MeseRavvedimento
        {
            get
            {
                return meseravvedimento;
            }
            set
            {
                meseravvedimento = value;
                OnPropertyChanged("MeseRavvedimento");
            }
        }
        public int AnnoRavvedimento
        {
            get
            {
                return annoravvedimento;
            }
            set
            {
                annoravvedimento = value;
                OnPropertyChanged("AnnoRavvedimento");
            }
        }
	  
		public int MeseFineDuplicazione 
        {
            get
            {
                return mesefineduplicazione;
            }
            set
            {
                mesefineduplicazione = value;
                OnPropertyChanged("MeseFineDuplicazione");
            }
        }
	    
		public int AnnoFineDuplicazione 
        {
            get
            {
                return annofineduplicazione;
            }
            set
            {
                annofineduplicazione = value;
                OnPropertyChanged("AnnoFineDuplicazione");
            }
        }

		public int RateCovid
		{
			get
			{
				return ratecovid;
			}
			set
			{
				ratecovid = value;
				OnPropertyChanged("RateCovid");
			}
		}

		public int MeseRateCovid
		{
			get
			{
				return meseratecovid;
			}
			set
			{
				meseratecovid = value;
				OnPropertyChanged("MeseRateCovid");
			}
		}
	    
	    public int AnnoRateCovid 
        {
            get
            {
                return annoratecovid;
            }
            set
            {
                annoratecovid = value;
                OnPropertyChanged("AnnoRateCovid");
            }
        }
	    
	    /// <summary>
	    /// Sets the starting period, selects the company and loads every lookup list the pages bind
	    /// to. The provider loads run once here and are not refreshed later.
	    /// </summary>
	    public TributiVVM(TributiProvider provider)
		{
            this.provider = provider;
            int mese, anno;
            // Gets the current month and year from the global settings. They can be replaced just
            // below.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The setter skips null, so the company with the global id must be in the list,
            // because the next line reads its EsercizioCorrente.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            // For user module 2 with a non-zero current financial year, the view opens on the
            // whole of that year, with month 0, instead of the current month.
            if (InfoGlobali.ModuloUtente == 2 && !AziendaCorrente.EsercizioCorrente.IsNullOrZero())
            {
                mese = 0;
                anno = AziendaCorrente.EsercizioCorrente.Value;
            }
            MeseCorrente = mese;
            AnnoCorrente = anno;
            ListaTipiTributo = this.provider.CaricaTipiTributo();
            // The input list is a copy of the filter list without its first element. RemoveAt(0)
            // throws if the provider returned an empty list.
            ListaTipiTributoInput = new ObservableCollection<Tabelle>(ListaTipiTributo);
            ListaTipiTributoInput.RemoveAt(0);
            ListaTipiImporto = this.provider.CaricaTipiImporto();
            ListaTipiProvenienza = new ObservableCollection<Tabelle>
            {
                new Tabelle() { Codice = "P", Descrizione = "Paghe" },
                new Tabelle() { Codice = "C", Descrizione = "Contabilità" },
                new Tabelle() { Codice = "M", Descrizione = "Manuale" },
                new Tabelle() { Codice = "T", Descrizione = "Tutte" }
            };

            ListaCodiciF24 = this.provider.CaricaCodiciF24();
            ListaTipiImportoInput = new ObservableCollection<Tabelle>
            {
                new Tabelle() { Codice = "D", Descrizione = "Debito" },
                new Tabelle() { Codice = "C", Descrizione = "Credito automatico" },
                new Tabelle() { Codice = "CM", Descrizione = "Credito manuale" },
                new Tabelle() { Codice = "CI", Descrizione = "Credito iniziale" }
            };

            ListaSediInps = this.provider.CaricaSediInps();
            ListaSediInail = this.provider.CaricaSediInail();
            ListaRegioni = this.provider.CaricaRegioni();
            ListaFiltroDC = new ObservableCollection<Tabelle>();
            // The empty first entry leaves FiltroDC with no credit or debit restriction when it is
            // selected.
            ListaFiltroDC.Add(new Tabelle());
            ListaFiltroDC.Add(new Tabelle() { Codice = "C", Descrizione = "Solo Crediti" });
            ListaFiltroDC.Add(new Tabelle() { Codice = "D", Descrizione = "Solo Debiti" });
		}

        /// <summary>
        /// Duplication needs a saved entry, one with a non-zero Id.
        /// </summary>
        private bool AbilitaDuplicaCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }

        /// <summary>
        /// Saving is refused while the residual is negative. Month 0 is accepted only for
        /// TipoImporto "CI", the "Credito iniziale" entry. After those checks the model's own
        /// IsValid decides.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            if (ItemCorrente.Residuo < 0)
                return false;
            if (ItemCorrente.TipoImporto != "CI" && ItemCorrente.Mese == 0)
                return false;
            return ItemCorrente.IsValid;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            return false;
        }

        /// <summary>
        /// Deletion is allowed only for a saved entry that has no usages. For example, Id 15 with
        /// two usages is refused.
        /// </summary>
        private bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0 || ItemCorrente.Utilizzi.Count != 0)
                return false;
            return true;
        }
	    
		protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Opens the edit page on a new entry for the current company and year. Its defaults "D"
        /// and "M" match the "Debito" and "Manuale" entries of the constructor's lists.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Model.Tributi()
            {
                IdAzienda = (short)AziendaCorrente.Id,
                Anno = AnnoCorrente,
				Tipo = "E",
				TipoImporto = "D",
				Provenienza="M",
            };
            // With the whole-year view (month 0) the month is left at the model default, so
            // AbilitaAggiornaCommand keeps saving disabled until a month is chosen, unless the
            // type is "CI".
            if (MeseCorrente != 0)
                ItemCorrente.Mese = MeseCorrente;
            NuovoItem = true;
            VediPageGestione();
        }

        /// <summary>
        /// The list's own instance is edited in place, not a copy, so changes show in the list even
        /// if the page is left without saving.
        /// </summary>
        public void Modifica(Model.Tributi item)
        {
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        /// <summary>
        /// Reloads the list first, then pops the page and disposes the four commands that
        /// VediPageGestione created. The usage commands are handled by EsciPageGestioneUtilizzo.
        /// </summary>
        public void EsciPageGestione()
        {
            CaricaTributi();
            InfoPage.EsciPage(ListaUC);
            DuplicaCommand.Dispose();
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            NuovoUtilizzoCommand.Dispose();
        }

        /// <summary>
        /// Pushes the edit page, fills its type-specific area and creates the commands. Each
        /// command predicate dereferences ItemCorrente, so it must be set before this call.
        /// </summary>
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCTributiGestione>(ListaUC, this);
            UCTributiGestione uc = ListaUC.Peek() as UCTributiGestione;
            // Peek returns the page just pushed by VediPage, so its canvas is the one filled here.
            VediControlloTipo(uc.CanvasTipo);
            if (ItemCorrente.Id != 0)
                uc.cmbTipo.IsEnabled = false;
            DuplicaCommand = new DelegateCommand((o) => Duplica(), (o) => AbilitaDuplicaCommand());
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
            NuovoUtilizzoCommand = new DelegateCommand((o) => AggiungiUtilizzo(), (o) => AbilitaNuovoUtilizzoCommand());
            // The page was shown before these commands existed: its buttons read them again.
            OnPropertyChanged(string.Empty);
        }

        private bool AbilitaNuovoUtilizzoCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }

        /// <summary>
        /// Checks the F24 requirements, saves through the provider and closes the page only when
        /// the save succeeds. Any failed check leaves the page open.
        /// </summary>
        public void Aggiorna()
        {
            if (ItemCorrente == null)
                return;
            Tabf24 f24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == ItemCorrente.Codice);
            // A code that is not in the F24 table makes the method return without any message.
            if (f24 == null)
                return;
            if (!ItemCorrente.RateCovid.IsNullOrZero())
            {
                // RateCovid packs two values. For example, 412 gives tipoinput 4 and rateinput 12,
                // which passes. 500 fails because tipoinput exceeds 4, and 125 fails because
                // rateinput exceeds 24.
                int tipoinput = ItemCorrente.RateCovid.Value / 100;
                int rateinput = ItemCorrente.RateCovid.Value % 100;
                if (tipoinput == 0 || tipoinput > 4 || rateinput > 24)
                {
                    MessageBox.Show("Rate COVID non ammesse!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            // The F24 table flags which codes need an office code or a deed code. Null flags count
            // as not required.
            if ((f24.swCodiceUfficio ?? false) && String.IsNullOrEmpty(ItemCorrente.CodiceUfficio))
            {
                MessageBox.Show("Impostare il codice ufficio!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if ((f24.swCodiceAtto ?? false) && String.IsNullOrEmpty(ItemCorrente.CodiceAtto))
            {
                MessageBox.Show("Impostare il codice atto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
        }

        /// <summary>
        /// Saves the current entry, asks for an end month in a dialog, then stores one copy per
        /// month up to and including that month.
        /// </summary>
        public void Duplica()
		{
            // Saving first means the copies are cloned from the stored state. If the save fails,
            // nothing is duplicated.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
			WPFTributiDuplica d = new WPFTributiDuplica(this);
			d.ShowDialog();
			// Only an explicit false cancels. A dialog closed with a null result carries on with
			// the values already set.
			if (d.DialogResult.HasValue && d.DialogResult.Value == false)
				return;
            // The end month must come strictly after the entry's month, otherwise the loop below
            // would never reach bridator end condition.
            if (AnnoFineDuplicazione < ItemCorrente.Anno || (AnnoFineDuplicazione == ItemCorrente.Anno && MeseFineDuplicazione <= ItemCorrente.Mese))
			{
				MessageBox.Show("Indicare un mese successivo a quello del tributo iniziale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}
            int meseiniziale = ItemCorrente.Mese;
            int annoiniziale = ItemCorrente.Anno;
			ObservableCollection<Model.Tributi> tributiduplicati = new ObservableCollection<Model.Tributi>();
			// Month by month, with a wrap into the next year. For example, start month 11 and end
			// month 2 of the following year produce copies for months 12, 1 and 2, three in all.
			while (meseiniziale != MeseFineDuplicazione || annoiniziale != AnnoFineDuplicazione)
			{
				meseiniziale++;
				if (meseiniziale > 12)
				{
					meseiniziale = 1;
					annoiniziale++;
				}
				Model.Tributi t = ItemCorrente.Clone() as Model.Tributi;
				// Each clone has its Id reset to 0 and its own month and year, and the rest of the
				// fields stay as in ItemCorrente.
				t.Id = 0;
				t.Mese = meseiniziale;
				t.Anno = annoiniziale;
                tributiduplicati.Add(t);
			}
            // All copies go to the provider in one call. The page then closes and reloads the
            // list.
            provider.Duplica(tributiduplicati);
			EsciPageGestione();
		}

        /// <summary>
        /// The confirmation defaults to No. Both a No answer and a failed delete leave the page
        /// open.
        /// </summary>
        public void Cancella()
		{
			if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
            if (!provider.Cancella(ItemCorrente))
                return;
			EsciPageGestione();
		}

		/// <summary>
		/// Replaces ListaTributi with a fresh load that applies the company, period and every
		/// filter property.
		/// </summary>
		internal void CaricaTributi()
		{
			ListaTributi = provider.CaricaTributi(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, TipoTributoFiltro, TipoImportoFiltro, TipoProvenienzaFiltro, SedeFiltro, TributoFiltro, MatricolaFiltro, swResiduoZeroFiltro);
		}

        /// <summary>
        /// Rebuilds the type-specific input area and the F24 code list for the current entry type.
        /// It returns early while the type list or the entry is missing.
        /// </summary>
        internal void VediControlloTipo(Controlli.Canvas CanvasTipo)
        {
            if (ListaTipiTributo == null)
                return;
	        if (ItemCorrente == null)
                return;
		    CanvasTipo.Children.Clear();

			// Each type code maps to its own sub-control, and the group of other bodies all share
			// UCTributiGestioneAltriEnti. An unlisted code leaves the canvas empty.
			switch (ItemCorrente.Tipo) 
			{  
			    case "E" :
				{
				    UCTributiGestioneErario uc = new UCTributiGestioneErario(this);
				    CanvasTipo.Children.Add(uc);
				    break;
				}
			    case "I" :
				{
				    UCTributiGestioneInps uc = new UCTributiGestioneInps(this);
				    CanvasTipo.Children.Add(uc);
				    break;
				}
                case "R":
                    {
                        UCTributiGestioneRegioni uc = new UCTributiGestioneRegioni(this);
                        CanvasTipo.Children.Add(uc);
                        break;
                    }
                case "IN":
                    {
                        UCTributiGestioneInail uc = new UCTributiGestioneInail(this);
                        CanvasTipo.Children.Add(uc);
                        break;
                    }
                case "EL":
                    {
                        UCTributiGestioneEntiLocali uc = new UCTributiGestioneEntiLocali(this);
                        CanvasTipo.Children.Add(uc);
                        break;
                    }
                case "AE":
                case "AI":
                case "AP":
                case "CL":
                case "TA":
                case "EN":
                case "RP":
                case "EPAP":
                case "EPPI":
                case "INARCASSA":
                case "ENPAPI":
                    {
                        UCTributiGestioneAltriEnti uc = new UCTributiGestioneAltriEnti(this);
                        CanvasTipo.Children.Add(uc);
                        break;
                    }
			}
			// First throws if Tipo is not in ListaTipiTributo. The table entry's Id is what links
			// a type to its F24 codes.
			int tipo = ListaTipiTributo.First(x => x.Codice == ItemCorrente.Tipo).Id;
            ListaCodiciF24Tipo = new ObservableCollection<Tabf24>(ListaCodiciF24.Where(x => x.Tipo == tipo).OrderBy(o=> o.Codice));
        }

        /// <summary>
        /// Fills fields from the chosen F24 code only where they are still empty. Values already
        /// entered are never overwritten.
        /// </summary>
        internal void ControlloMeseRate()
        {
            Tabf24 f24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == ItemCorrente.Codice);
            if (f24 == null)
                return;
            // When the code asks for a reference month and NumeroRate is null, the entry's month
            // is copied in. For example, Mese 7 gives NumeroRate 7.
            if ((f24.swMeseRiferimento ?? false) && ItemCorrente.NumeroRate == null)
                ItemCorrente.NumeroRate = ItemCorrente.Mese;
            if (!string.IsNullOrEmpty(f24.FormatoInizio) && String.IsNullOrEmpty(ItemCorrente.PeriodoDa))
                ItemCorrente.PeriodoDa = f24.FormatoInizio;
            if (!string.IsNullOrEmpty(f24.FormatoFine) && String.IsNullOrEmpty(ItemCorrente.PeriodoA))
                ItemCorrente.PeriodoA = f24.FormatoFine;
        }

        /// <summary>
        /// Starts a new usage linked to the current entry and opens its page. It is reached only
        /// through NuovoUtilizzoCommand, which requires a saved entry.
        /// </summary>
        private void AggiungiUtilizzo()
        {
            UtilizzoCorrente = new Tributiutilizzo();
            UtilizzoCorrente.IdTributi = ItemCorrente.Id;
            UtilizzoCorrente.Provenienza = "AU";
            // Codes starting with "60" default to provenance "LI", the "Liquidazione IVA" entry.
            // All other codes default to "AU", "Altro".
            if (ItemCorrente.Codice.StartsWith("60"))
                UtilizzoCorrente.Provenienza = "LI";
            UtilizzoCorrente.swManuale = true;
            VediPageGestioneUtilizzo();
        }

        /// <summary>
        /// Pushes the usage page, builds its provenance choices, computes the amount limit, takes
        /// the snapshot and creates the usage commands.
        /// </summary>
        private void VediPageGestioneUtilizzo()
        {
            InfoPage.VediPage<UCTributiGestioneUtilizzi>(ListaUC, this);
            ListaProvenienzaUtilizzo = new ObservableCollection<Tabelle>();
            ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "AU", Descrizione = "Altro" });
            // A debt entry offers credit-side provenances, and every other TipoImporto offers
            // debt-side ones. "AU" and "AF" appear in both.
            if (ItemCorrente.TipoImporto == "D")
            {
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "AC", Descrizione = "Altro credito" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "AF", Descrizione = "Assistenza fiscale" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "CI", Descrizione = "Compensazione interna" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "RV", Descrizione = "Ravvedimento" });
            }
            else
            {
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "AD", Descrizione = "Altro debito" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "AF", Descrizione = "Assistenza fiscale" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "RR", Descrizione = "Richiesta rimborso" });
                ListaProvenienzaUtilizzo.Add(new Tabelle() { Codice = "LI", Descrizione = "Liquidazione IVA" });
            }
            // The limit adds back the amount of the usage being edited, so editing an existing
            // usage is not blocked by bridator own share of the residual. Example: residual 100 with a
            // usage of 40 gives a limit of 140.
            residuo = ItemCorrente.Residuo + UtilizzoCorrente.Importo;
            // The snapshot is taken after the limit and before any edit, so it holds the usage as
            // it was when the page opened.
            cloneutilizzo = UtilizzoCorrente.Clone() as Tributiutilizzo;
            AggiornaUtilizzoCommand = new DelegateCommand((o) => AggiornaUtilizzo(), (o) => AbilitaAggiornaUtilizzoCommand());
            CancellaUtilizzoCommand = new DelegateCommand((o) => CancellaUtilizzo(), (o) => AbilitaCancellaUtilizzoCommand());
            // The page was shown before its source list and commands existed: it reads them again.
            OnPropertyChanged(string.Empty);
        }

        public void ModificaUtilizzo(Tributiutilizzo item)
        {
            // Usages with provenance "AF" or "UD" open only after a password dialog. Here a null
            // result cancels as well as false.
            if (item.Provenienza == "AF" || item.Provenienza == "UD")
            {
                WPFInputPassword i = new WPFInputPassword("", "TRIBUTI");
                i.ShowDialog();
                if (!i.DialogResult.HasValue || i.DialogResult.Value == false)
                    return;
            }
            UtilizzoCorrente = item;
            VediPageGestioneUtilizzo();
        }

        /// <summary>
        /// Pops the usage page and disposes its two commands. Raising ItemCorrente makes the edit
        /// page read the entry again, including its residual and usages.
        /// </summary>
        public void EsciPageGestioneUtilizzo()
        {
            InfoPage.EsciPage(ListaUC);
            AggiornaUtilizzoCommand.Dispose();
            CancellaUtilizzoCommand.Dispose();
            OnPropertyChanged("ItemCorrente");
        }

        /// <summary>
        /// An Id of 0 marks an insert. The provider gets the edited usage, the insert flag and the
        /// pre-edit snapshot.
        /// </summary>
        public void AggiornaUtilizzo()
        {
            bool inserimento = false;
            if (UtilizzoCorrente.Id == 0)
                inserimento = true;
            if (!provider.AggiornaUtilizzo(UtilizzoCorrente, inserimento,cloneutilizzo))
                return;
            EsciPageGestioneUtilizzo();
            // Only an inserted usage is added to the entry's list, after the page has closed. A
            // failed save returns before both steps.
            if (inserimento)
                ItemCorrente.Utilizzi.Add(UtilizzoCorrente);
        }

        public void CancellaUtilizzo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The provider receives the snapshot, not the edited object, so edits made on the page
            // before deleting are not what it gets.
            if (!provider.CancellaUtilizzo(cloneutilizzo))
                return;
            if (UtilizzoCorrente.Id != 0)
                ItemCorrente.Utilizzi.Remove(UtilizzoCorrente);
            EsciPageGestioneUtilizzo();
        }

        /// <summary>
        /// An amount above the limit disables saving. With residual 100 and an existing usage of 40
        /// the limit is 140, so 150 is refused.
        /// </summary>
        private bool AbilitaAggiornaUtilizzoCommand()
        {
            if (UtilizzoCorrente.Importo > residuo)
                return false;
            return UtilizzoCorrente.IsValid;
        }

        private bool AbilitaCancellaUtilizzoCommand()
        {
            if (ControlloUtilizzoCommand())
                return true;
            return false;
        }

        /// <summary>
        /// Only a saved usage (Id not 0) can be deleted.
        /// </summary>
        private bool ControlloUtilizzoCommand()
        {
            if (UtilizzoCorrente.Id == 0)
                return false;
            return true;
        }

        /// <summary>
        /// Loads the other entries that can be paired with this usage for its current provenance.
        /// </summary>
        internal void CaricaAltriTributi()
        {
            ListaAltriTributi = provider.CaricaAltriTributi(ItemCorrente, UtilizzoCorrente.Provenienza, UtilizzoCorrente);
        }

        /// <summary>
        /// Suggests an amount only while it is still 0, a source entry is chosen and the provenance
        /// is not "LI". The suggestion is the smaller of the two residuals.
        /// </summary>
        internal void ImportoUtilizzo()
        {
            if (UtilizzoCorrente.Importo == 0 && UtilizzoCorrente.IdTributoProvenienza.HasValue && UtilizzoCorrente.Provenienza != "LI")
            {
                // First throws if the chosen source is not in ListaAltriTributi. Example: current
                // residual 300 with source residual 120 gives 120, and with source residual 500
                // gives 300.
                Model.Tributi trib = ListaAltriTributi.First(x => x.Id == UtilizzoCorrente.IdTributoProvenienza);
                if (ItemCorrente.Residuo >= trib.Residuo)
                    UtilizzoCorrente.Importo = trib.Residuo;
                else
                    UtilizzoCorrente.Importo = ItemCorrente.Residuo;
            }
        }

        /// <summary>
        /// Runs a chain of dialogs (section, then entry and amount) and opens the ravvedimento page
        /// with its dates set. Any cancel or empty result stops before the page opens.
        /// </summary>
        internal void Ravvedimento()
        {
	        // "E" is preselected in the section dialog and is the section passed to
	        // CaricaTributiResidui if the user keeps it.
	        SezioneRavvedimento = "E";
			WPFTributiSezione s = new WPFTributiSezione(this);
			s.ShowDialog();
			if (s.DialogResult.HasValue && s.DialogResult.Value == false) 
				return;
	        ListaTributiResidui = provider.CaricaTributiResidui(AziendaCorrente.Id, SezioneRavvedimento);
			if(ListaTributiResidui.Count == 0) 
			{
				MessageBox.Show("Nessun tributo residuo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
				return;
			}
	        TributoRavvedimento = null;				
			WPFTributiTributo t = new WPFTributiTributo(this);
			t.ShowDialog();
			if (t.DialogResult.HasValue && t.DialogResult.Value == false) 
				return;
	        if (TributoRavvedimento == null)
				return;
			// The amount is checked against the chosen entry's Importo. A larger amount shows a
			// message and stops.
			if(ImportoRavvedimento > TributoRavvedimento.Importo) 
			{
				MessageBox.Show("Non indicare un valore superiore al residuo del tributo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
				return;
			}
	        InfoPage.VediPage<UCTributoRavvedimento>(ListaUC, this);
			// The due date is the 16th of the month after the entry's period. AddMonths carries
			// month 12 into January of the next year. For example, Mese 3 gives the 16th of month
			// 4.
			DataScadenza = new DateTime(TributoRavvedimento.Anno, TributoRavvedimento.Mese, 16).AddMonths(1);
			DataRavvedimento = DateTime.Today;
			// Up to the 16th, the ravvedimento period is the previous month, with month 0 wrapping
			// to 12 of the previous year, and the date moves to the 16th of the next month. After
			// the 16th, today and the current month are kept. Example: the 10th of month 5 gives
			// period month 4 and a date on the 16th of month 6.
			if(DataRavvedimento.Day <= 16) 
			{
				AnnoRavvedimento = DataRavvedimento.Year;
				MeseRavvedimento = DataRavvedimento.Month - 1;
				if(MeseRavvedimento == 0)
				{
					AnnoRavvedimento = DataRavvedimento.Year - 1;
					MeseRavvedimento = 12;
				}
				DataRavvedimento = new DateTime(DataRavvedimento.Year, DataRavvedimento.Month, 16).AddMonths(1);
			}
			else
			{
				AnnoRavvedimento = DataRavvedimento.Year;
				MeseRavvedimento = DataRavvedimento.Month;
			}
        }

        /// <summary>
        /// Computes interest and sanction for ImportoRavvedimento between DataScadenza and
        /// DataRavvedimento. It needs TributoRavvedimento set and its code present in
        /// ListaCodiciF24, because First throws otherwise.
        /// </summary>
        internal void CalcolaRavvedimento()
        {
            ListaRavvedimento = Libreria.Ravvedimento.CalcolaRavvedimento(ImportoRavvedimento, DataScadenza, DataRavvedimento);
	        foreach(Tassi rav in ListaRavvedimento) 
			{
				// Simple interest per rate band: amount × rate × days / 36500, rounded to 2
				// decimals. Example: 1000 at 2.5 for 73 days gives 182500 / 36500 = 5.00.
				rav.Importo = (ImportoRavvedimento * rav.Tasso * rav.Giorni / 36500).Arrotonda(2);
			}
	        InteressiRavvedimento = ListaRavvedimento.Select(x => x.Importo).Sum();
	        // The F24 codes used for the interest and sanction lines are read from the original
	        // code's table entry.
	        CodiceInteressiRavvedimento = ListaCodiciF24.First(x => x.Codice == TributoRavvedimento.Codice).CodiceInteressi;
	        CodiceSanzioneRavvedimento = ListaCodiciF24.First(x => x.Codice == TributoRavvedimento.Codice).CodiceSanzione;
	        // Day count from due date to ravvedimento date. It selects the step of the sanction
	        // percentage in the ladders below.
	        int giorni = DataRavvedimento.Subtract(DataScadenza).Days;
	        // The ladder is chosen by the year of the ravvedimento date. In the latest band it is
	        // also chosen by the entry's own period. Up to 14 days the percentage grows per day,
	        // and above that it is flat per range.
	        if (DataRavvedimento.Year < 2016)
	        {
			    if(giorni <= 14)
				    AliquotaSanzioneRavvedimento = (decimal)0.2 * giorni;
			    else if(giorni <= 30)
				    AliquotaSanzioneRavvedimento = (decimal)3;
			    else if(giorni <= 90)
				    AliquotaSanzioneRavvedimento = (decimal)3.3;
			    else if(giorni <= 365)
				    AliquotaSanzioneRavvedimento = (decimal)3.75;
			    else if(giorni <= 730)
				    AliquotaSanzioneRavvedimento = (decimal)4.2;
			    else
				    AliquotaSanzioneRavvedimento = (decimal)5;
	        }
	        else if (DataRavvedimento.Year < 2024)
	        {
                if (giorni <= 14)
                    AliquotaSanzioneRavvedimento = (decimal)0.1 * giorni;
                else if (giorni <= 30)
                    AliquotaSanzioneRavvedimento = (decimal)1.5;
                else if (giorni <= 90)
                    AliquotaSanzioneRavvedimento = (decimal)1.67;
                else if (giorni <= 730)
                    AliquotaSanzioneRavvedimento = (decimal)4.2;
                else
                    AliquotaSanzioneRavvedimento = (decimal)5;
	        }
	        else
	        {
		        // In this band, entries with an earlier period keep the older steps and later
		        // periods use the lower steps of the else branch.
		        if (TributoRavvedimento.Anno < 2024 || (TributoRavvedimento.Anno == 2024 && TributoRavvedimento.Mese < 9))
		        {
			        if(giorni <= 14)
				        AliquotaSanzioneRavvedimento = (decimal)0.1 * giorni;
			        else if(giorni <= 30)
				        AliquotaSanzioneRavvedimento = (decimal)1.5;
			        else if(giorni <= 90)
				        AliquotaSanzioneRavvedimento = (decimal)1.67;
			        else if(giorni <= 365)
				        AliquotaSanzioneRavvedimento = (decimal)3.75;
			        else if(giorni <= 730)
				        AliquotaSanzioneRavvedimento = (decimal)4.29;
			        else
				        AliquotaSanzioneRavvedimento = (decimal)5;
		        }
		        else
		        {
			        if(giorni <= 14)
				        AliquotaSanzioneRavvedimento = (decimal)0.083 * giorni;
			        else if(giorni <= 30)
				        AliquotaSanzioneRavvedimento = (decimal)1.25;
			        else if(giorni <= 90)
				        AliquotaSanzioneRavvedimento = (decimal)1.39;
			        else if(giorni <= 365)
				        AliquotaSanzioneRavvedimento = (decimal)3.13;
			        else
				        AliquotaSanzioneRavvedimento = (decimal)3.57;
			        // Only this branch rounds, because 0.083 × days gives three decimals. For
			        // example, 10 days gives 0.83.
			        AliquotaSanzioneRavvedimento = AliquotaSanzioneRavvedimento.Arrotonda(2);
		        }
	        }
	        // The computed percentage is shown as the default and the user can change it. If the
	        // box returns no value, the computed one is kept.
	        var n = new InputBox("Aliquota sanzione ravvedimento ", TipoTexbox.Decimale, 4, 2);
	        n.Valore = AliquotaSanzioneRavvedimento;
	        n.ShowDialog();
	        if (n.Valore != null)
				AliquotaSanzioneRavvedimento = n.ValoreDecimale;
	        // Sanction = amount × percentage / 100, rounded to 2 decimals. Example: 1000 at 1.5
	        // gives 15.00.
	        SanzioneRavvedimento = (ImportoRavvedimento * AliquotaSanzioneRavvedimento / 100).Arrotonda(2);
        }

        /// <summary>
        /// The provider receives the whole view model and reads the ravvedimento values from it.
        /// Closing the page then reloads the list.
        /// </summary>
        internal void RegistraRavvedimento()
        {
			provider.RegistraRavvedimento(this);
			EsciPageRavvedimento();
        }

        public void EsciPageRavvedimento()
        {
            CaricaTributi();
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Acts only when the list shows one of the two month and year pairs in the condition.
        /// Otherwise it returns silently.
        /// </summary>
        internal void GestioneRateCovid()
        {
			if((MeseCorrente != 8 || AnnoCorrente != 2020) && (MeseCorrente != 2 || AnnoCorrente != 2021))
				return;
			// Seeds a default start period the first time. Values chosen earlier are kept for
			// later calls.
			if(MeseRateCovid == 0)
			{
			    MeseRateCovid = 10;
				AnnoRateCovid = 2020;
			}
			WPFTributiMeseRateCovid mese = new WPFTributiMeseRateCovid(this);
			mese.ShowDialog();
			if (mese.DialogResult.HasValue && mese.DialogResult.Value == false) 
				return;

			// Loads the suspended entries for the list period and the chosen start period. The
			// page opens only if at least one is found.
			ListaTributiResidui = provider.CaricaTributiSospesiCovid(AnnoCorrente, MeseCorrente, AnnoRateCovid, MeseRateCovid); 
			if(ListaTributiResidui.Count == 0) 
			{
				MessageBox.Show("Nessun tributo sospeso!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
				return;
			}
			InfoPage.VediPage<UCTributiSospesi>(ListaUC, this);
		}

		/// <summary>
		/// Applies the RateCovid code to every selected suspended entry whose instalments reach the
		/// minimum, saves each one, and drops those entries from the list.
		/// </summary>
		internal void AggiornaRateCovid()
		{
			if(RateCovid.IsNullOrZero())
				return;
			int tipoinput = RateCovid / 100;
			int rateinput = RateCovid % 100;
			if(tipoinput == 0 || tipoinput > 4 || rateinput > 24)
			{
				MessageBox.Show("Rate COVID non ammesse!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}
			// In the second period pair only codes with rateinput 0 pass. For example, 300 passes
			// and 312 is refused.
			if (MeseCorrente == 2 && AnnoCorrente == 2021 && (rateinput != 0 || tipoinput > 4))
			{
				MessageBox.Show("Rate COVID non ammesse!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}
			// Only selected rows are instalmented; a row whose instalment would fall below 50 is
			// skipped and keeps bridator selection, which drives the warning shown after the loop.
			foreach(Model.Tributi item in ListaTributiResidui.Where(x => x.Selezione) ) 
			{
				decimal primorata = item.Importo;
				decimal secondorata = 0;
				if(rateinput != 0)
				{
					// With rateinput not 0 the amount is split into two halves, each divided by
					// its own count. Example: 1000 with code 412 gives 500 / 4 = 125 and 500 / 12
					// = 41.67, and since 41.67 is under 50 the row is skipped.
					primorata = (primorata / 2).Arrotonda(2);
					secondorata = item.Importo - primorata;
				}
				// With rateinput 0 the whole amount is divided by tipoinput. Example: 600 with
				// code 300 gives 200 per instalment.
				primorata = (primorata / tipoinput).Arrotonda(2);
				if(rateinput != 0)
					secondorata = (secondorata / rateinput).Arrotonda(2);
				//se 1 rata tributo può essere minore di 50
				if (RateCovid != 100)
				{
					if(primorata < 50 || (secondorata != 0 && secondorata < 50))
					{
						continue;
					}
				}
			    item.RateCovid = RateCovid;
				// Each accepted row is saved one at a time. A failed save is not checked, and the
				// loop goes on.
				provider.Aggiorna(item, true);
			}
			// The list keeps only rows that still have no RateCovid, sorted by CodiceAzienda and
			// then PeriodoDa. Rows saved above disappear from it.
			ListaTributiResidui = new ObservableCollection<Model.Tributi>(ListaTributiResidui.Where(x => x.RateCovid.IsNullOrZero()).OrderBy(o => o.CodiceAzienda).ThenBy(o => o.PeriodoDa));
			if(ListaTributiResidui.FirstOrDefault(x => x.Selezione) != null)
			{
				MessageBox.Show("Controllare la rateazione dei tributi rimasti contrassegnati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			}
        }

        /// <summary>
        /// Prefills the print filters from the list filters, opens the print dialog and, on OK,
        /// loads summary or detailed data and shows the matching report.
        /// </summary>
        internal void StampaTributi()
        {
	        // Runs on every call, so each print adds another empty Aziende to the shared company
	        // list before the dialog opens.
	        ListaAziende.Add(new Aziende());
	        WPFDialogStampa dialog = new WPFDialogStampa(this);
			TipoTributoStampa = TipoTributoFiltro;
            TributoStampa = TributoFiltro;
			DaAnnoStampa = AnnoCorrente;
			AAnnoStampa = AnnoCorrente;
			// Month 0, the whole year, widens the print range to months 1 to 12. Any other month
			// prints just that month.
			DaMeseStampa = MeseCorrente == 0 ? 1 : MeseCorrente;
			AMeseStampa = MeseCorrente == 0 ? 12 : MeseCorrente;
            dialog.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;
            if (dialog.ShowDialog() == true)
            {
	            // The wait cursor is restored on both empty-data returns and after the report
	            // window closes.
	            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
	            ElsatixRepo win;

	            List<ParametriReport> lstpr = new List<ParametriReport>();
                lstpr.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaStampa != null ? AziendaStampa.RagionprineVane : string.Empty });
				lstpr.Add(new ParametriReport() { Nome = "DalMese", Valore = InfoGlobali.DescrizioneMese(DaMeseStampa) + " " + DaAnnoStampa.ToString() });
				lstpr.Add(new ParametriReport() { Nome = "AlMese", Valore = InfoGlobali.DescrizioneMese(AMeseStampa) + " " + AAnnoStampa.ToString() });
	            // The tax-type legend is built from ListaTipiTributo as "code - description; "
	            // pairs. The usage legend is a fixed string.
	            StringBuilder sb = new StringBuilder("Legenda Tributi : ");
	            foreach (Tabelle t in ListaTipiTributo)
	            {
					sb.Append(t.Codice + " - " + t.Descrizione + "; ");
	            }
				lstpr.Add(new ParametriReport() { Nome = "LegendaTributi", Valore = sb.ToString() });
				string s = "Legenda Utilizzi : AC  - Altro credito; AD - Altro debito; AF - Assistenza fiscale; CI - Compensazione interna; LI - Liquidazione IVA; RR - Richiesta rimborso";
				lstpr.Add(new ParametriReport() { Nome = "LegendaUtilizzi", Valore = s });

	            // swStampaDettagliata picks both the provider query and the report layout. Both
	            // paths use the same filters and parameters.
	            if (!swStampaDettagliata)
	            {
					DatiStampa = provider.GetDatiStampa(AziendaStampa, DaMeseStampa, DaAnnoStampa, AMeseStampa, AAnnoStampa, TipoTributoStampa, TributoStampa, FiltroDC);
		            if(DatiStampa == null || DatiStampa.Count == 0)
		            {
			            MessageBox.Show("Nessun dato per i filtri impostati");
						System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
						return;
		            }
					win = new ElsatixRepo("Tributi", DatiStampa, "StampaTributi.rdlc", lstpr);
	            }
	            else
	            {
					DettagliStampa = provider.GetDatiDettaglioTributi(AziendaStampa, DaMeseStampa, DaAnnoStampa, AMeseStampa, AAnnoStampa, TipoTributoStampa, TributoStampa, FiltroDC);
					if (DettagliStampa == null || DettagliStampa.Count == 0)
					{
						MessageBox.Show("Nessun dato per i filtri impostati");
						System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
						return;
					}
					win = new ElsatixRepo("Tributi", DettagliStampa, "StampaDettagliataTributi.rdlc", lstpr);
				}
                win.ShowDialog();
                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;	           
            }
		}    

		/// <summary>
		/// Like Aggiungi, but it uses a modal dialog instead of the edit page, copies the month
		/// even when it is 0, and saves at once. It returns the saved entry, or null on cancel or
		/// failed save.
		/// </summary>
		public Model.Tributi AggiungiTributo()
		{
			ItemCorrente = new Model.Tributi()
			{
				IdAzienda = (short)AziendaCorrente.Id,
				Anno = AnnoCorrente,
				Mese = MeseCorrente,
				Tipo = "E",
				TipoImporto = "D",
				Provenienza="M",
			};
            NuovoItem = true;
            WPFTributiNuovoTributo win = new WPFTributiNuovoTributo(this);
            win.ShowDialog();
            // Here a null dialog result cancels as well as false. NuovoItem stays true afterwards.
            if (!win.DialogResult.HasValue || win.DialogResult.Value == false)
                return null;
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return null;
            return ItemCorrente;
        }
    }		
}
