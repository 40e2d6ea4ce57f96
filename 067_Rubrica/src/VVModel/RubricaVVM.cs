/*
 * Serves as the view model for the address book: it loads entries from RubricaProvider, sorts and
 * searches them by the chosen search type, and drives the edit pages kept on the ListaUC stack.
 * Aggiungi or Modifica set ItemCorrente and NuovoItem, then open the edit page. Aggiorna and
 * Cancella save or delete through the provider, and only on success do they reload and re-sort the
 * list and close the page. Accorpa copies every other entry into selectable items, shows them in a
 * filtered dialog, and merges the ticked ones into ItemCorrente. The swRubrica flag selects which
 * set the provider returns, and CaricaAnagrafiche toggles it together with TastoRubrica.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Rubrica.DataAccess;
using System.Collections.ObjectModel;
using System.Windows.Data;
using System.Windows.Input;


namespace Rubrica.VVModel
{
    public class RubricaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Tells provider.Aggiorna whether ItemCorrente is a new entry. Aggiungi sets it to true
        /// and Modifica sets it to false.
        /// </summary>
        public bool NuovoItem = false;

        /// <summary>
        /// Stack of the pages opened by InfoPage; VediPageGestione, EsciPageGestione and the panel
        /// buttons all work on this same stack.
        /// </summary>
        public Stack<UserControl> ListaUC; //uc creati

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand PannelloCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        public Controlli.PannelloBottoni Pannello { get; set; }

        private Anagrafica itemcorrente;
        public Anagrafica ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }

        private string notareferenti;
        public string NotaReferenti
        {
            get { return notareferenti; }
            set { notareferenti = value; OnPropertyChanged("NotaReferenti"); }
        }


        private Anagrafica anagraficaselezionata;
        public Anagrafica AnagraficaSelezionata
        {
            get { return anagraficaselezionata; }
            set
            {
                anagraficaselezionata = value;
                OnPropertyChanged("AnagraficaSelezionata");
                // The contacts list is fetched again on every non-null selection, so the selected
                // entry always carries bridator current contacts.
                if (value != null)
                    AnagraficaSelezionata.ListaReferenti = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetListaReferenti(AnagraficaSelezionata.Id);
            }
        }


        RubricaProvider provider;

        private ObservableCollection<Anagrafica> listarubrica;
        public ObservableCollection<Anagrafica> ListaRubrica
        {
            get { return listarubrica; }
            set
            {
                listarubrica = value;
                OnPropertyChanged("ListaRubrica");
            }
        }


        /// <summary>
        /// Lookup tables for the edit pages; the constructor fills them once through
        /// GestoreTabelle.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSesso { get; set; }

        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }

        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }

        public Tabelle TipoRicercaAnagrafica { get; set; }
        /// <summary>
        /// Holds the four search codes R, I, C and P, which OrdinaRubrica, GetAnagrafica and
        /// FiltraAnagrafiche switch on.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }

        /// <summary>
        /// Text typed by the user; it is used as the prefix in GetAnagrafica, as the provider
        /// filter, and as the starting merge filter in Accorpa.
        /// </summary>
        public string StringaVaiA { get; set; }

        public ObservableCollection<Comuni> ListaComuni { get; set; }

        /// <summary>
        /// The button caption and swRubrica change together in CaricaAnagrafiche: "Anagrafica"
        /// pairs with swRubrica true and "Telefonica" with false.
        /// </summary>
        private string tastorubrica = "Anagrafica";
        public string TastoRubrica
        {
            get { return tastorubrica; }
            set
            {
                tastorubrica = value;
                OnPropertyChanged("TastoRubrica");
            }
        }
        public bool swRubrica { get; set; }

        /// <summary>
        /// The first item has an empty code so the section can be left blank.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }

        /// <summary>
        /// Assigned by Accorpa before FiltroAnagraficaAccorpabili is set, because that setter
        /// writes to the view's Filter.
        /// </summary>
        public ICollectionView ListaAnagraficaAccorpabiliView;

        /// <summary>
        /// Rejects items that are not Model.Anagrafica and keeps all others when the filter is null
        /// or empty. Otherwise it matches a substring without regard to case, so "ros" keeps "VIA
        /// ROSSI SRL".
        /// </summary>
        bool ListaAnagraficaAccorpabiliViewFiltro(object item)
        {
            Model.Anagrafica c = item as Model.Anagrafica;
            if (c == null)
                return false;
            if (!string.IsNullOrEmpty(FiltroAnagraficaAccorpabili))
            {
                if (!c.RagionprineVane.ToUpper().Contains(FiltroAnagraficaAccorpabili.ToUpper()))
                    return false;
            }
            return true;
        }

        private string filtroanagraficaaccorpabili = null;
        public string FiltroAnagraficaAccorpabili
        {
            get
            {
                return filtroanagraficaaccorpabili;
            }
            set
            {
                filtroanagraficaaccorpabili = value;
                // Assigning the predicate again makes the view re-apply it to the new filter text.
                ListaAnagraficaAccorpabiliView.Filter = ListaAnagraficaAccorpabiliViewFiltro;
                OnPropertyChanged("FiltroAnagraficaAccorpabili");
            }
        }

        private ObservableCollection<Model.Anagrafica> listaanagraficaaccorpabili;
        public ObservableCollection<Model.Anagrafica> ListaAnagraficaAccorpabili
        {
            get { return listaanagraficaaccorpabili; }
            set { listaanagraficaaccorpabili = value; OnPropertyChanged("ListaAnagraficaAccorpabili"); }
        }


        public RubricaVVM(RubricaProvider provider)
        {
            this.provider = provider;

            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle { Codice = "R", Descrizione = "Ragione sociale" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "I", Descrizione = "Descrizione interna" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "C", Descrizione = "Codice fiscale" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "P", Descrizione = "Partita IVA" });
            // The last search type is restored from InfoGlobali. If no code matches, this stays
            // null, and OrdinaRubrica and GetAnagrafica then read bridator Codice.
            TipoRicercaAnagrafica = ListaTipiRicerca.FirstOrDefault(x => x.Codice == InfoGlobali.TipoRicercaAnagrafica); //recupero l'ultima ricerca fatta

            swRubrica = true;
            // On first start the stored registry set is empty, so CaricaAnagrafiche flips the
            // view: TastoRubrica becomes "Telefonica", swRubrica becomes false, and the list is
            // reloaded with that flag.
            ListaRubrica = this.provider.GetRubrica(swRubrica);
            if (ListaRubrica.Count() == 0) //avvio la prima volta devo recuperare le anagrafiche
                CaricaAnagrafiche();

            // Sorting runs after the possible reload, so whichever set was loaded ends up ordered
            // by the restored search type.
            OrdinaRubrica();

            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8,ValoreNullo.No);

            // The commands are built after ItemCorrente is read in their can-execute checks. Both
            // checks read ItemCorrente directly, so they depend on an item being current.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

            ListaComuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;

            ListaSezioniFE = new ObservableCollection<Tabelle>();
            ListaSezioniFE.Add(new Tabelle { Codice = "", Descrizione="" });
            ListaSezioniFE.Add(new Tabelle { Codice = "OA", Descrizione = "Ordine acquisto" });
            ListaSezioniFE.Add(new Tabelle { Codice = "CO", Descrizione = "Dati contratto" });
            ListaSezioniFE.Add(new Tabelle { Codice = "CV", Descrizione = "Dati convenzione" });
            ListaSezioniFE.Add(new Tabelle { Codice = "RI", Descrizione = "Dati ricezione" });
            ListaSezioniFE.Add(new Tabelle { Codice = "FC", Descrizione = "Fatture collegate" });
            ListaSezioniFE.Add(new Tabelle { Codice = "BO", Descrizione = "Dati DDT" });
        }

        /// <summary>
        /// Sorts the list by the key of the current search type, so GetAnagrafica later returns the
        /// first prefix match in that same order. Returns at once when no list is loaded.
        /// </summary>
        public void OrdinaRubrica()
        {
            if (ListaRubrica == null)
                return;
            


            // Codes "R" and any unknown code fall to the default branch and sort by
            // RagionprineVane. Each branch builds a new collection and assigns it through the
            // setter, so bindings see a new instance rather than an in-place reorder.
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "I": //codice interno
                    ListaRubrica = new ObservableCollection<Anagrafica>(ListaRubrica.OrderBy(o => o.RicercaInterna));
                    break;
                case "C": //codice fiscale
                    ListaRubrica = new ObservableCollection<Anagrafica>(ListaRubrica.OrderBy(o => o.CodiceFiscale));
                    break;
                case "P": //partita iva
                    ListaRubrica = new ObservableCollection<Anagrafica>(ListaRubrica.OrderBy(o => o.PartitaIva));
                    break;
                default:
                    ListaRubrica = new ObservableCollection<Anagrafica>(ListaRubrica.OrderBy(o => o.RagionprineVane));
                    break;
            }

        }

        /// <summary>
        /// Clears IsDuplicate each time the command's availability is evaluated, before IsValid is
        /// read.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            ItemCorrente.IsDuplicate = false;
            bool ret = ItemCorrente.IsValid;
            return ret;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;

            return false;
        }

        /// <summary>
        /// Deleting is enabled only for an item with a nonzero Id.
        /// </summary>
        private bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;

            return true;
        }

        /// <summary>
        /// Raises a second notification for ListaRubrica after EsciPageGestione has already
        /// replaced it.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaRubrica");
        }


        /// <summary>
        /// The null check skips raising the event when nothing is subscribed.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Starts a blank entry and clears the contact notes before opening the edit page, so
        /// nothing from a previous edit is carried over.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Anagrafica();
            NuovoItem = true;
            // New entries created in the full registry view are flagged as registry entries. In
            // the phone-book view the flag keeps bridator default.
            if (swRubrica)
                ItemCorrente.swRubrica = true;
            NotaReferenti = string.Empty;
            VediPageGestione();
        }

        /// <summary>
        /// ItemCorrente is fetched again from the provider by Id rather than taken from the list
        /// item, and its contact notes are loaded alongside it.
        /// </summary>
        public void Modifica(Anagrafica item)
        {
            ItemCorrente = provider.GetAnagrafica(item.Id);
            NuovoItem = false;
            NotaReferenti = provider.PrendiNotaReferenti(item.Id);
            VediPageGestione();
        }

        /// <summary>
        /// Reloads the list from the provider with the current swRubrica and re-sorts it before
        /// closing the top page, so any saved or deleted entry is reflected.
        /// </summary>
        public void EsciPageGestione()
        {
            ListaRubrica = provider.GetRubrica(swRubrica);
            OrdinaRubrica();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCRubricaGestione>(ListaUC,this);
        }


        /// <summary>
        /// When the provider reports failure, the edit page stays open with the current data.
        /// </summary>
        public void Aggiorna()
        {
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
            AggiornaStato();
        }


        public void Cancella()
        {
            // The dialog's default result is No, so the deletion goes ahead only on an explicit
            // Yes.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
            AggiornaStato();
        }

        /// <summary>
        /// Clears the panel, marks the active button, and adds three buttons, each of which swaps
        /// the current page on ListaUC for another view bound to this view model.
        /// </summary>
        internal void CreaPannello(string pannelloattivo)
        {
            Pannello.Svuota();
            Pannello.BottoneAttivo = pannelloattivo;
            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Contatti", RichiamoContatti);
            Pannello.AggiungiBottone("Fatt. elettronica", RichiamoFE);
        }

        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCRubricaGestione>(ListaUC, this);
        }
        private void RichiamoContatti()
        {
            InfoPage.CambiaPage<UCRubricaContatti>(ListaUC, this);
        }
        private void RichiamoFE()
        {
            InfoPage.CambiaPage<UCRubricaFE>(ListaUC, this);
        }


        /// <summary>
        /// Returns the first entry in the list's current order whose key for the chosen search type
        /// starts with StringaVaiA, ignoring case. For example, code "R" with "ros" picks the first
        /// name beginning "ROS". For C and P, entries with a null key are skipped. An unrecognised
        /// code returns null.
        /// </summary>
        internal Anagrafica GetAnagrafica()
        {
            Anagrafica ret = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "R": //ragione sociale
                    ret = ListaRubrica.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I": //codice interno
                    ret = ListaRubrica.FirstOrDefault(c => c.RicercaInterna.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "C":
                    ret = ListaRubrica.FirstOrDefault(c => c.CodiceFiscale != null && c.CodiceFiscale.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "P":
                    ret = ListaRubrica.FirstOrDefault(c => c.PartitaIva != null && c.PartitaIva.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                default:
                    break;
            }
            return ret;
        }

        /// <summary>
        /// Replaces the list with the provider's filtered result for the current code, text and
        /// swRubrica. OrdinaRubrica is not called here.
        /// </summary>
        internal void FiltraAnagrafiche()
        {
            ListaRubrica = new ObservableCollection<Anagrafica>(provider.GetAnagraficheFiltrate(TipoRicercaAnagrafica.Codice, StringaVaiA, swRubrica));
        }

        internal void RicercaAziende()
        {
            // An empty result means no employment relations were found. Otherwise the returned
            // text is shown after a line break.
            string s = provider.RicercaAziende(AnagraficaSelezionata);
            if (s == string.Empty)
                MessageBox.Show("Il dipendente non risulta avere rapporti di lavoro");
            else
                MessageBox.Show("Il dipendente risulta avere rapporti di lavoro presso le seguenti aziende" + Environment.NewLine + s);
        }

        /// <summary>
        /// Uses ItemCorrente as the surviving entry and offers every other entry in ListaRubrica as
        /// a merge candidate.
        /// </summary>
        public void Accorpa()
        {
            // tutte le anagrafiche accorpabili a quella corrente
            ListaAnagraficaAccorpabili = new ObservableCollection<Model.Anagrafica>();
            foreach (GestioneAnagrafica.Model.Anagrafica o in ListaRubrica.Where(x => x.Id != ItemCorrente.Id))
            {
                // Each candidate is copied into a Model.Anagrafica so it gains the Selezionato
                // flag that the dialog binds to.
                Model.Anagrafica k = new Model.Anagrafica();
                GestioneDB.CopiaProprieta(o, k);
                ListaAnagraficaAccorpabili.Add(k);
            }

            ListaAnagraficaAccorpabiliView = CollectionViewSource.GetDefaultView(ListaAnagraficaAccorpabili);
            // Setting the filter here starts the dialog already narrowed to the text in
            // StringaVaiA.
            FiltroAnagraficaAccorpabili = StringaVaiA;
            WPFRubricaAccorpa wnd = new WPFRubricaAccorpa(this);
            wnd.ShowDialog();

            // Nothing happens if the dialog closes with no entry ticked.
            if (ListaAnagraficaAccorpabili.Where(x => x.Selezionato).Count() == 0)
                return;

            bool ok = true;

            if (!ok)
            {
                MessageBox.Show("Non tutti gli elementi sono accorpabili");
            }
            else
            {
                if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                    return;

                // The wait cursor covers the merge loop and is restored before the completion
                // message.
                Mouse.OverrideCursor = Cursors.Wait;

                // Each ticked entry is merged into ItemCorrente one at a time through bridator Id.
                foreach (Model.Anagrafica o in ListaAnagraficaAccorpabili.Where(x => x.Selezionato))
                    GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.Accorpa(o.Id, ItemCorrente.Id);

                Mouse.OverrideCursor = Cursors.Arrow;
                MessageBox.Show("Operazione Completata");
            }


        }

        /// <summary>
        /// Toggles between the two sets and reloads from the provider. For example, "Anagrafica"
        /// with swRubrica true becomes "Telefonica" with false. The reloaded list is not re-sorted
        /// here.
        /// </summary>
        internal void CaricaAnagrafiche()
        {
            if (TastoRubrica == "Anagrafica")
            {
                TastoRubrica = "Telefonica";
                swRubrica = false;
            }
            else
            {
                TastoRubrica = "Anagrafica";
                swRubrica = true;
            }

            ListaRubrica = provider.GetRubrica(swRubrica);
        }

        /// <summary>
        /// Passes the whole current list to the provider.
        /// </summary>
        internal void AggiornaRubrica()
        {
            provider.AggiornaRubrica(ListaRubrica);
        }
    }

}
