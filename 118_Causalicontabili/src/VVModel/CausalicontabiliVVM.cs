/*
 * Manages accounting causali (Causalicontabili items). It loads the list from
 * CausalicontabiliProvider, shows it through a filterable default collection view, and switches to
 * a detail page to add, edit, duplicate, delete or print the usage of one causale. The causale
 * being edited lives in ItemCorrente. When the detail page opens, ctrTipoModello reads the
 * causale's accounting model and sets the sw* flags, defaults and label the page binds to, then
 * ctrSezionaleIva refines them from the IVA sub-register. After a save or delete through the
 * provider, EsciPageGestione reloads the list, leaves the page and reattaches the filter. Lookup
 * lists for the combo boxes are built once in the constructor.
 */
using Causalicontabili.DataAccess;
using Causalicontabili.Model;
using Controlli;
using Controlli.Command;
using Main;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.PianoConti;

namespace Causalicontabili.VVModel
{
    public class CausalicontabiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Detail page; Duplica calls its txtCodice.Focus(), so it must be assigned before Duplica
        /// runs.
        /// </summary>
        public UCCausalicontabiliGestione GestionePanel;
        /// <summary>
        /// Stack of pages passed to InfoPage.VediPage and InfoPage.EsciPage for navigating into and
        /// out of the detail page.
        /// </summary>
        public Stack<UserControl> ListaUC;

       /// <summary>
       /// Data access for causali, models, sub-registers, payments, saving, deleting and usage
       /// rows.
       /// </summary>
       CausalicontabiliProvider provider;
        #region Dichiarazioni
        Causalicontabili.Model.Causalicontabili itemcorrente;
        Causalicontabili.Model.Modellicontabili modellocorrente;
       LibreriaContabilita.Model.Sezionaliiva sezionaleiva;
            
        /// <summary>
        /// Each sw* field backs a property the detail page binds to; ctrTipoModello,
        /// ctrSezionaleIva, TipoDescrizione and TipoDescrizioneRigo set them.
        /// </summary>
        bool swregistroiva;
        bool swdescrizionevariabile;
        bool swdescrizione;
        bool swdescrizionerigovariabile;
        bool swdescrizionerigo;
        bool swacquisti;
        bool swcorrispettivi;
        bool swcausaleincpag;
        bool swpartite;
        /// <summary>
        /// Copy of the current model's RegistroIVA, used by RichiamoSezionale to match
        /// sub-registers.
        /// </summary>
        string registroiva;
        /// <summary>
        /// Caption of the incasso/pagamento causale field; ctrSezionaleIva chooses between the two
        /// captions.
        /// </summary>
        string lblcausaleincpag;

        /// <summary>
        /// List shown in the main grid; LeggiCausali replaces the whole collection on each reload.
        /// </summary>
        ObservableCollection<Causalicontabili.Model.Causalicontabili> elencocausali;
        ObservableCollection<Causalicontabili.Model.Sezionaliiva> listasezionaliiva;
        ObservableCollection<Causalicontabili.Model.Causalicontabili> listacausalicollegate;
        ObservableCollection<Causalicontabili.Model.Causalicontabili> listacausaliincasso;
        #endregion

        #region Prorietà
        /// <summary>
        /// Every setter in this region raises PropertyChanged with its property name, so bindings
        /// refresh after each assignment.
        /// </summary>
        public Causalicontabili.Model.Causalicontabili ItemCorrente
        {
            get { return itemcorrente; }
            set
            {

                itemcorrente = value; OnPropertyChanged("ItemCorrente");

            }
        }
        public Causalicontabili.Model.Modellicontabili ModelloCorrente
        {
            get { return modellocorrente; }
            set { 
              
                modellocorrente = value; OnPropertyChanged("ModelloCorrente"); 

            }
        }
        public LibreriaContabilita.Model.Sezionaliiva SezionaleIva
        {
            get { return sezionaleiva; }
            set { sezionaleiva = value; OnPropertyChanged("SezionaleIva"); }
        }

        

        public bool swRegistroIVA
        {
            get { return swregistroiva; }
            set { swregistroiva = value; OnPropertyChanged("swRegistroIVA"); }
        }

        public bool swDescrizioneVariabile
        {
            get { return swdescrizionevariabile; }
            set { swdescrizionevariabile = value; OnPropertyChanged("swDescrizioneVariabile"); }
        }
        public bool swDescrizione
        {
            get { return swdescrizione; }
            set { swdescrizione = value; OnPropertyChanged("swDescrizione"); }
        }

        public bool swDescrizioneRigoVariabile
        {
            get { return swdescrizionerigovariabile; }
            set { swdescrizionerigovariabile = value; OnPropertyChanged("swDescrizioneRigoVariabile"); }
        }
        public bool swDescrizioneRigo
        {
            get { return swdescrizionerigo; }
            set { swdescrizionerigo = value; OnPropertyChanged("swDescrizioneRigo"); }
        }

        public bool swAcquisti
        {
            get { return swacquisti; }
            set { swacquisti = value; OnPropertyChanged("swAcquisti"); }
        }
        public bool swCorrispettivi
        {
            get { return swcorrispettivi; }
            set { swcorrispettivi = value; OnPropertyChanged("swCorrispettivi"); }
        }

        public bool swCausaleIncpag
        {
            get { return swcausaleincpag; }
            set { swcausaleincpag = value; OnPropertyChanged("swCausaleIncpag"); }
        }

        public bool swPartite
        {
            get { return swpartite; }
            set { swpartite = value; OnPropertyChanged("swPartite"); }
        }
               
        public string RegistroIVA
        {
            get { return registroiva; }
            set { registroiva = value; OnPropertyChanged("RegistroIVA"); }
        }

        public string lblCausaleIncpag
        {
            get { return lblcausaleincpag; }
            set { lblcausaleincpag = value; OnPropertyChanged("lblCausaleIncpag"); }
        }

        public ObservableCollection<Causalicontabili.Model.Causalicontabili> ElencoCausali
        {
            get { return elencocausali; }
            set { elencocausali = value; OnPropertyChanged("ElencoCausali"); }
        }

        /// <summary>
        /// Plain auto-property with no change notification; the constructor fills it once and
        /// ctrTipoModello looks models up in it by Id.
        /// </summary>
        public ObservableCollection<Causalicontabili.Model.Modellicontabili> ListaModelliContabili { get; set; }
               

        public ObservableCollection<Causalicontabili.Model.Sezionaliiva> ListaSezionaliIva
        {
            get { return listasezionaliiva; }
            set { listasezionaliiva = value; OnPropertyChanged("ListaSezionaliIva"); }
        }
        /// <summary>
        /// These lookup lists are auto-properties without notification, so they are meant to be set
        /// before the view binds, as the constructor does.
        /// </summary>
        public ObservableCollection<Tabelle> ListaRegistriIva { get; set; }

        public ObservableCollection<Tabelle> ListaTipoDescrizione { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDescrizioneVariabile { get; set; }
        public ObservableCollection<Tabelle> ListaCompetenzaIVA { get; set; }
        public ObservableCollection<Tabelle> ListaTipoPartite { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCespiti { get; set; }
        public ObservableCollection<Tabelle> ListaRegistroIncassiPagamenti { get; set; }
        public ObservableCollection<Tabelle> ListaPagamenti { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumento { get; set; }

        public ObservableCollection<Causalicontabili.Model.Causalicontabili> ListaCausaliCollegate
        {
            get { return listacausalicollegate; }
            set
            {
                listacausalicollegate = value;
                OnPropertyChanged("ListaCausaliCollegate");
            }
        }

        public ObservableCollection<Causalicontabili.Model.Causalicontabili> ListaCausaliIncasso
        {
            get { return listacausaliincasso; }
            set
            {
                listacausaliincasso = value;
                OnPropertyChanged("ListaCausaliIncasso");
            }
        }
        #region Filtro causali
        /// <summary>
        /// Null or empty text lets every causale through the filter.
        /// </summary>
        string filtrocausalicontabili = null;

        /// <summary>
        /// Default view over ElencoCausali. Because LeggiCausali swaps in a new collection, this
        /// view must be fetched again after each reload, as the setter below and EsciPageGestione
        /// do.
        /// </summary>
        public ICollectionView ListaCausaliContabiliView;

        /// <summary>
        /// Each assignment fetches the default view again and sets Filter on it, which makes the
        /// view re-evaluate every causale with the new text.
        /// </summary>
        public string FiltroCausaliContabili
        {
            get { return filtrocausalicontabili; }
            set
            {
                filtrocausalicontabili = value;
                ListaCausaliContabiliView = CollectionViewSource.GetDefaultView(ElencoCausali);
                ListaCausaliContabiliView.Filter = ListaCausaliContabiliViewFiltro;
                OnPropertyChanged("FiltroCausaliContabili");
            }
        }
        /// <summary>
        /// Keeps a causale when its Descrizione contains the filter text, ignoring case through
        /// ToUpper. For example, the filter "ven" keeps "Fattura vendita". Null items are rejected,
        /// and an empty filter keeps everything.
        /// </summary>
        bool ListaCausaliContabiliViewFiltro(object item)
        {
            Causalicontabili.Model.Causalicontabili Causalecontabile = (Causalicontabili.Model.Causalicontabili)item;
            if (Causalecontabile == null)
                return false;
            if (!string.IsNullOrEmpty(FiltroCausaliContabili))
                if (!Causalecontabile.Descrizione.ToUpper().Contains(FiltroCausaliContabili.ToUpper()))
                    return false;
            return true;
        }
        #endregion
        #endregion

        #region Command
        /// <summary>
        /// Each command pairs an action with an enable check that WPF queries to grey out the bound
        /// button.
        /// </summary>
        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand UtilizzoCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        #endregion

        #region Costruttore
        /// <summary>
        /// The order matters: LeggiCausali fills ElencoCausali first, so the default view taken at
        /// the end wraps the loaded list. The filter is attached only when FiltroCausaliContabili
        /// is set or the detail page is left.
        /// </summary>
        public CausalicontabiliVVM(CausalicontabiliProvider provider)
        {
            this.provider = provider;


            LeggiCausali();

                ListaModelliContabili = this.provider.GetModelliContabili();

            ListaRegistriIva = GestoreTabelle.GetTabelle((int)Enumerators.TipiTabelle.RegistroIVA, ValoreNullo.Si);
            // Document types with Sottotipo "F" are dropped. The next line replaces the list with
            // a copy sorted by Codice.
            ListaTipoDocumento = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle((int)Enumerators.TipiTabelle.TipoDocumento2, OrdineTabelle.Si, ValoreNullo.Si).Where(x => x.Sottotipo != "F"));
            ListaTipoDocumento = new ObservableCollection<Tabelle>(ListaTipoDocumento.OrderBy(x => x.Codice));

            ListaSezionaliIva = this.provider.GetSezionaliiva();

            ListaPagamenti = this.provider.GetPagamenti();

                // Description mode codes M, F and V, matched by the switch in TipoDescrizione and
                // TipoDescrizioneRigo.
                ListaTipoDescrizione = new ObservableCollection<Tabelle>();
                ListaTipoDescrizione.Add(new Tabelle() { Codice = "M", Descrizione = "Manuale" });
                ListaTipoDescrizione.Add(new Tabelle() { Codice = "F", Descrizione = "Fissa" });
                ListaTipoDescrizione.Add(new Tabelle() { Codice = "V", Descrizione = "Variabile" });

                ListaTipoDescrizioneVariabile = new ObservableCollection<Tabelle>();
                // The first entry has a null Codice so the combo box can select "no value".
                ListaTipoDescrizioneVariabile.Add(new Tabelle() { Codice = null, Descrizione = null });
                ListaTipoDescrizioneVariabile.Add(new Tabelle() { Codice = "DR", Descrizione = "Data registrazione" });
                ListaTipoDescrizioneVariabile.Add(new Tabelle() { Codice = "DD", Descrizione = "Data documento" });
                ListaTipoDescrizioneVariabile.Add(new Tabelle() { Codice = "ND", Descrizione = "Numero documento" });
                ListaTipoDescrizioneVariabile.Add(new Tabelle() { Codice = "RS", Descrizione = "Ragione sociale" });

                ListaCompetenzaIVA = new ObservableCollection<Tabelle>();
                // ctrTipoModello defaults CompetenzaIVA to "A" (Attuale) when the model has an IVA
                // register.
                ListaCompetenzaIVA.Add(new Tabelle() { Codice = null, Descrizione = null });
                ListaCompetenzaIVA.Add(new Tabelle() { Codice = "A", Descrizione = "Attuale" });
                ListaCompetenzaIVA.Add(new Tabelle() { Codice = "P", Descrizione = "Precedente" });
                ListaCompetenzaIVA.Add(new Tabelle() { Codice = "T", Descrizione = "Autotrasporto" });
                ListaCompetenzaIVA.Add(new Tabelle() { Codice = "Z", Descrizione = "Presso terzi" });

                ListaTipoPartite = new ObservableCollection<Tabelle>();
                ListaTipoPartite.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                ListaTipoPartite.Add(new Tabelle() { Codice = "C", Descrizione = "Creazione" });
                ListaTipoPartite.Add(new Tabelle() { Codice = "D", Descrizione = "Decremento" });
                ListaTipoPartite.Add(new Tabelle() { Codice = "I", Descrizione = "Incremento" });

                ListaTipoCespiti = new ObservableCollection<Tabelle>();
                ListaTipoCespiti.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                ListaTipoCespiti.Add(new Tabelle() { Codice = "A", Descrizione = "Acquisto" });
                ListaTipoCespiti.Add(new Tabelle() { Codice = "V", Descrizione = "Vendita" });
                ListaTipoCespiti.Add(new Tabelle() { Codice = "M", Descrizione = "Movimenti" });

                ListaRegistroIncassiPagamenti = new ObservableCollection<Tabelle>();
                ListaRegistroIncassiPagamenti.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                ListaRegistroIncassiPagamenti.Add(new Tabelle() { Codice = "I", Descrizione = "Registro incassi" });
                ListaRegistroIncassiPagamenti.Add(new Tabelle() { Codice = "P", Descrizione = "Registro pagamenti" });
                ListaRegistroIncassiPagamenti.Add(new Tabelle() { Codice = "D", Descrizione = "Incasso/pagamento immediato" });
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaDuplicaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            // Utilizzo shares the Aggiorna enable check, so printing usage also needs a valid
            // causale with a non-empty Codice.
            UtilizzoCommand = new DelegateCommand(o => Utilizzo(), o => AbilitaAggiornaCommand());

            ListaCausaliContabiliView = CollectionViewSource.GetDefaultView(ElencoCausali);
        }
        /// <summary>
        /// Enabled only for a non-null item that reports IsValid and has a non-empty Codice. A
        /// fresh duplicate, whose Codice is blank, stays disabled until a code is typed.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool swabilita = false;
            if (ItemCorrente != null)
            {
                swabilita = ItemCorrente.IsValid;
                if (string.IsNullOrEmpty(ItemCorrente.Codice))
                    swabilita = false;
            }
            
            return swabilita;
        }

        /// <summary>
        /// Deletion is offered only for a causale already stored, which has a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ItemCorrente.Id != 0)
                return true;
            else
            return false;
        }

        /// <summary>
        /// Duplication needs a stored causale to copy, so new unsaved items (Id 0) cannot be
        /// duplicated.
        /// </summary>
        private bool AbilitaDuplicaCommand()
        {
            if (ItemCorrente != null && ItemCorrente.Id != 0)
                return true;
            else
                return false;
        }
        #endregion
        #region Metodi

        /// <summary>
        /// Starts a blank causale; Id stays 0, so ctrTipoModello and Cancella treat it as new.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Causalicontabili.Model.Causalicontabili();
            VediPageGestione();
        }

        /// <summary>
        /// Three steps in order: reject a Codice already used by another causale, save through the
        /// provider, then reload and leave the page. On a duplicate or a failed save the page stays
        /// open with the user's edits.
        /// </summary>
        public void Aggiorna()
        {
            
            if (ModdelloDuplicato() == true)
                return ;
            if (provider.Aggiorna(ItemCorrente) == false)
                return;
            EsciPageGestione();
        }
        /// <summary>
        /// Asks for confirmation with No as the default button. The page is left only if the
        /// provider reports a successful delete.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (provider.Cancella(ItemCorrente) == false)
                return ;

            EsciPageGestione();
        }
        /// <summary>
        /// The clone becomes a new record once Id is 0 and Codice is blank. Aggiorna stays disabled
        /// until a new code is entered, which is why focus moves to the code box.
        /// </summary>
        public void Duplica()
        {
            Causalicontabili.Model.Causalicontabili newitem = new Causalicontabili.Model.Causalicontabili();
            newitem = (Causalicontabili.Model.Causalicontabili)ItemCorrente.Clone();
            newitem.Id = 0;
            newitem.Codice = "";

            this.ItemCorrente = new Causalicontabili.Model.Causalicontabili();
            this.ItemCorrente = newitem;

            this.GestionePanel.txtCodice.Focus();
        }
        /// <summary>
        /// Reloads the causale from the provider by Id instead of editing the grid row, then opens
        /// the detail page.
        /// </summary>
        public void Modifica(Causalicontabili.Model.Causalicontabili item)
        {
            ItemCorrente = provider.LeggiCausale(item.Id);

            VediPageGestione();
        }
        /// <summary>
        /// Reloads first so the grid shows saved changes. The view and filter are reattached
        /// because the reload replaced ElencoCausali.
        /// </summary>
        public void EsciPageGestione()
        {
            LeggiCausali();
            InfoPage.EsciPage(ListaUC);

            ListaCausaliContabiliView = CollectionViewSource.GetDefaultView(ElencoCausali);
            ListaCausaliContabiliView.Filter = ListaCausaliContabiliViewFiltro;
        }
        /// <summary>
        /// Sets ElencoCausali twice: first the provider's collection, then a copy ordered by
        /// Descrizione. Each assignment raises PropertyChanged.
        /// </summary>
        void LeggiCausali()
        {
            ElencoCausali = provider.GetCausali();

            ElencoCausali = new ObservableCollection<Causalicontabili.Model.Causalicontabili>(ElencoCausali.OrderBy(x => x.Descrizione));
        }
        /// <summary>
        /// Builds the detail page's pick lists from the current ElencoCausali. Linked causali
        /// include every causale. Incasso causali are limited to model types ML, IC, PF, ISC and
        /// PSF. ctrTipoModello runs before the page is shown so its flags are set when it binds.
        /// </summary>
        public void VediPageGestione()
        {
            this.ListaCausaliCollegate = new ObservableCollection<Causalicontabili.Model.Causalicontabili>(ElencoCausali);
            this.ListaCausaliIncasso = new ObservableCollection<Causalicontabili.Model.Causalicontabili>(ElencoCausali.Where(x => x.TipoModello == "ML" || x.TipoModello == "IC" || x.TipoModello == "PF" || x.TipoModello == "ISC" || x.TipoModello == "PSF"));

            ctrTipoModello();
            
            InfoPage.VediPage<UCCausalicontabiliGestione>(ListaUC,this);
        }
        
        /// <summary>
        /// Checks the loaded list, not the database. Another causale with the same Codice but a
        /// different Id counts as a duplicate; for example, editing Id 5 with code "V01" while Id 7
        /// holds "V01" gives a count of 1. The item's own row is skipped. On a match, Codice is
        /// cleared and true stops Aggiorna.
        /// </summary>
        public bool ModdelloDuplicato()
        {
            if (!string.IsNullOrEmpty(ItemCorrente.Codice))
            {
                if (ElencoCausali.Where(x => x.Codice == ItemCorrente.Codice && x.Id != ItemCorrente.Id).Count() > 0)
                {
                    MessageBox.Show("Modello già inserito", InfoGlobali.TipoRicercaAnagrafica, MessageBoxButton.OK, MessageBoxImage.Information);
                   ItemCorrente.Codice = string.Empty;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Does nothing when no model is chosen (IdModellicontabili 0); everything below sits
        /// inside that check. First requires the model Id to be in ListaModelliContabili, otherwise
        /// it throws InvalidOperationException.
        /// </summary>
        internal void ctrTipoModello()
        {
            if (ItemCorrente.IdModellicontabili != 0)
            {
                ModelloCorrente = new Causalicontabili.Model.Modellicontabili();
                ModelloCorrente = ListaModelliContabili.First(x => x.Id == ItemCorrente.IdModellicontabili);

                RegistroIVA = ModelloCorrente.RegistroIVA;

                // With an IVA register, unset fields default to sub-register 1 and competence "A".
                // Without one, sub-register, CEE sub-register and competence are cleared so no IVA
                // data stays on the causale.
                if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
                {
                    swRegistroIVA = true;
                    if (ItemCorrente.SezionaleIVA == null)
                        ItemCorrente.SezionaleIVA = 1;
                    if (ItemCorrente.CompetenzaIVA == null)
                        ItemCorrente.CompetenzaIVA = "A";
                }
                else
                {
                    swRegistroIVA = false;
                    ItemCorrente.SezionaleIVA = null;
                    ItemCorrente.SezionaleIVACEE = null;
                    ItemCorrente.CompetenzaIVA = null;
                }
                // The open-items mode is filled in only for new causali with no mode yet. For
                // example, model type "IC" gives "D" and "MI" gives "C"; other types leave it
                // empty.
                if (string.IsNullOrEmpty(ItemCorrente.GestionePartite))
                    if (ItemCorrente.Id == 0)
                    {
                        switch (ModelloCorrente.TipoModello)
                        {
                            case "MI":
                            case "FS":
                                ItemCorrente.GestionePartite = "C";
                                break;
                            case "IC":
                            case "ISC":
                            case "PF":
                            case "PSF":
                                ItemCorrente.GestionePartite = "D";
                                break;
                            case "IN":
                                ItemCorrente.GestionePartite = "I";
                                break;
                        }
                    }
                
                // A stored "N" is turned into null, the code that ListaTipoPartite shows as "Non
                // gestito".
                if (ItemCorrente.GestionePartite == "N")
                    ItemCorrente.GestionePartite = null;


            if (ModelloCorrente.RegistroIVA == "A")
            {
                
                swAcquisti = true;
            }
            else
            {
                // Purchase-only flags are reset only for new items, so an existing item keeps bridator
                // stored values even when bridator template is not a purchase register.
                if (ItemCorrente.Id == 0)
                {
                    swAcquisti = false;
                    ItemCorrente.swAcquistiVentilazione=false;
                    ItemCorrente.swGestionePlafond=false;
                    ItemCorrente.swIvaDifferita=false;
                }
            }
            // The swCausaleIncpag values set here are overwritten by ctrSezionaleIva below, which
            // sets that flag on every path. Only swCorrispettivi and swRateiRisconti keep the
            // values set in this step.
            if (ModelloCorrente.RegistroIVA == "C")
            {
                ItemCorrente.swRateiRisconti=false;
                swCorrispettivi = false;
                swCausaleIncpag = false;
            }
            else
            {
                swCorrispettivi = true;
                swCausaleIncpag = true;
            }
                
            ctrSezionaleIva();


            // Open-items handling is hidden for models without an IVA register unless the type is
            // IC, PF or IN, and always for register "C". For example, type "ML" with no register
            // gives false, while type "IC" with no register gives true.
            if (string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && ModelloCorrente.TipoModello != "IC" && ModelloCorrente.TipoModello != "PF" && ModelloCorrente.TipoModello != "IN")
            {
                swPartite = false;
            }
            else
                if (ModelloCorrente.RegistroIVA == "C")
                swPartite = false;
                else
                    swPartite = true;

            }
        }
        /// <summary>
        /// Loads the current IVA sub-register and sets whether the incasso/pagamento causale field
        /// is enabled and which caption it shows. It depends on ModelloCorrente, so it must run
        /// after ctrTipoModello has set it.
        /// </summary>
        internal void ctrSezionaleIva()
        {
                SezionaleIva = new LibreriaContabilita.Model.Sezionaliiva();
                // Null or zero sub-register keeps an empty Sezionaliiva, so swIvaPerCassa below
                // reads bridator default instead of a stored row.
                if (ItemCorrente.SezionaleIVA.IsNullOrZero() == false)
                    SezionaleIva = ArchiviProvider.GetSezionaleIva(ModelloCorrente.RegistroIVA, (int)ItemCorrente.SezionaleIVA);

            // The outer else covers only models with no IVA register and mode "D". There the field
            // is enabled with the cash-basis caption.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) || ItemCorrente.GestionePartite != "D")
            {

                // The cash-basis caption is used for purchase or sales registers in mode "D" whose
                // sub-register is flagged cash-basis. Otherwise the field is enabled only when the
                // model has a register and the mode is "C".
                if ((ModelloCorrente.RegistroIVA == "A" || ModelloCorrente.RegistroIVA == "V") && ItemCorrente.GestionePartite == "D" && SezionaleIva.swIvaPerCassa == true)
                {
                    swCausaleIncpag = true;
                    lblCausaleIncpag = "Causale fattura iva per cassa";
                }
                else
                {
                    swCausaleIncpag = false;
                    if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && ItemCorrente.GestionePartite == "C")
                        swCausaleIncpag = true;
                    lblCausaleIncpag = "Causale incasso/pagamento";
                }

            }
            else
            {
                swCausaleIncpag = true;
                lblCausaleIncpag = "Causale fattura iva per cassa";
            }

        }

        /// <summary>
        /// Reacts to the description mode. M clears every additional-description field, F keeps
        /// only the fixed text, and V keeps only the two variable slots. Any other code, including
        /// null, changes nothing.
        /// </summary>
        internal void TipoDescrizione()
        {
            switch (ItemCorrente.DescrizioneAggiuntivaTipo)
            {
                case "M":
                    swDescrizione = false;
                    swDescrizioneVariabile = false;
                    ItemCorrente.DescrizioneAggiuntivaDescrizione = null;
                    ItemCorrente.DescrizioneAggiuntivaTipo1 = null;
                    ItemCorrente.DescrizioneAggiuntivaDescr1 = null;
                    ItemCorrente.DescrizioneAggiuntivaTipo2 = null;
                    ItemCorrente.DescrizioneAggiuntivaDescr2 = null;
                    break;
                case "F":
                    swDescrizione = true;
                    swDescrizioneVariabile = false;
                    ItemCorrente.DescrizioneAggiuntivaTipo1 = null;
                    ItemCorrente.DescrizioneAggiuntivaDescr1 = null;
                    ItemCorrente.DescrizioneAggiuntivaTipo2 = null;
                    ItemCorrente.DescrizioneAggiuntivaDescr2 = null;
                    break;
                case "V":
                    swDescrizione = false;
                    swDescrizioneVariabile = true;
                    ItemCorrente.DescrizioneAggiuntivaDescrizione = null;
                    break;


            }
        }

        /// <summary>
        /// Same rules as TipoDescrizione, applied to the row-level description fields.
        /// </summary>
        internal void TipoDescrizioneRigo()
        {
            switch (ItemCorrente.DescrizioneAggiuntivaRigoTipo)
            {
                case "M":
                    swDescrizioneRigo = false;
                    swDescrizioneRigoVariabile = false;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescrizione = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoTipo1 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescr1 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoTipo2 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescr2 = null;
                    break;
                case "F":
                    swDescrizioneRigo = true;
                    swDescrizioneRigoVariabile = false;
                    ItemCorrente.DescrizioneAggiuntivaRigoTipo1 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescr1 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoTipo2 = null;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescr2 = null;
                    break;
                case "V":
                    swDescrizioneRigo = false;
                    swDescrizioneRigoVariabile = true;
                    ItemCorrente.DescrizioneAggiuntivaRigoDescrizione = null;
                    break;


            }
        }

        /// <summary>
        /// Opens the Modellicontabili page in external-call mode on the current model Id.
        /// </summary>
        internal void RichiamoModello()
        {
            object jj;

            jj = MainWindow.NuovaPagina("Modellicontabili", "RichiamoEsterno", new object[] {
                ItemCorrente.IdModellicontabili});


        }

        /// <summary>
        /// The sub-register page opens only when exactly one loaded sub-register matches the
        /// current RegistroIVA and sub-register number; with none or several matches, nothing
        /// happens.
        /// </summary>
        internal void RichiamoSezionale()
        {
            object esterno = null;

            if (ListaSezionaliIva.Where(x => x.RegistroIVA == RegistroIVA && x.Sezionale == ItemCorrente.SezionaleIVA).Count() == 1)

                esterno = MainWindow.NuovaPagina("Sezionaliiva", "RichiamoEsterno", new object[] {
                    ItemCorrente.SezionaleIVA,RegistroIVA});
        }

        /// <summary>
        /// The match is checked against the current RegistroIVA, and the page is opened with
        /// register "V" and the CEE sub-register number.
        /// </summary>
        internal void RichiamoSezionaleCEE()
        {
            object esterno = null;

            if (ListaSezionaliIva.Where(x => x.RegistroIVA == RegistroIVA && x.Sezionale == ItemCorrente.SezionaleIVACEE).Count() == 1)

                esterno = MainWindow.NuovaPagina("Sezionaliiva", "RichiamoEsterno", new object[] {
                    ItemCorrente.SezionaleIVACEE,"V"});
        }

        /// <summary>
        /// Builds and shows the usage report. It loads the causale's usage rows and fills each
        /// row's counterpart name: a general-ledger account description for type G, or a
        /// customer/supplier name for C, F or S. It then asks for a year and filters to it, with 0
        /// keeping all years, and passes "code-description" as the Causale parameter. For example,
        /// " V01 " and "Vendite" become "V01-Vendite".
        /// </summary>
        public void Utilizzo()
        {
            // Counterpart names are resolved only for rows with an IdContropartita; other types
            // keep their Contropartita unchanged.
            ObservableCollection<Causalicontabili.Model.Utilizzo> lista = provider.LeggiUtilizzo(ItemCorrente.Id);
            
            ObservableCollection<ClientiFornitori> listaclifor = ArchiviProvider.GetClientiFornitori(0);
            ObservableCollection<Pianoconti> listapco = GestorePianoConti.GetSottocontiPco(null, null, "S", null);

            foreach (Utilizzo item in lista.Where(x => x.IdContropartita != null))
            {
                switch (item.TipoContropartita)
                {
                    case "G":
                        item.Contropartita = listapco.FirstOrDefault(x => x.Id == item.IdContropartita).Descrizione;
                        break;
                    case "C":
                    case "F":
                    case "S":
                        item.Contropartita = listaclifor.FirstOrDefault(x => x.Id == item.IdContropartita).RagionprineVane;
                        break;
                }

            }
            var inputbox = new InputBox("Scegli l'anno (0 x tutti)", TipoTexbox.Intero, 4);
            inputbox.ShowDialog();

            // Any non-zero number keeps only rows whose Esercizio equals it; 0 or empty input
            // keeps every row.
            if (!string.IsNullOrEmpty(inputbox.Valore.ToString()) && Convert.ToInt32(inputbox.Valore) != 0)
            {
                var codice = Convert.ToInt32(inputbox.Valore);
                lista = new ObservableCollection<Utilizzo>(lista.Where(x => x.Esercizio == codice));
            }

            var param = new List<ParametriReport>();

            var par = new ParametriReport();

            par.Nome = "Causale";
            par.Valore = ItemCorrente.Codice.Trim() + "-" + ItemCorrente.Descrizione.Trim();
            param.Add(par);

            // The report window is shown modally, so this method returns only after it is closed.
            ElsatixRepo frmrep = new ElsatixRepo("Causalicontabili", lista, "CausalicontabiliUtilizzo.rdlc", param);
            frmrep.ShowDialog();
        }
        #endregion

        #region NotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The null check skips raising the event when nothing has subscribed.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {

            if (PropertyChanged != null)

                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

        }
        #endregion

    }
}
