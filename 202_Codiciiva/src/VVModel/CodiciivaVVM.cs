/*
 * Backs the WPF screens that list and edit Codiciiva records, together with each record's
 * Raccordoredditi links to income items. The constructor reads the income items and the records
 * from the CodiciivaProvider, then fills the combo-box lookup lists and wraps the records in a
 * filterable collection view. Aggiungi, Modifica and Duplica set ItemCorrente. VediPageGestione
 * then builds the edit commands and pushes the edit page onto ListaUC through InfoPage, and the
 * panel buttons switch between the edit sub-pages. A successful save or delete goes through the
 * provider and then EsciPageGestione, which reloads the list and rebuilds the view. A context menu
 * lets the user pick a fixed print description for the current record.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Controlli;
using Controlli.Command;
using System.Windows.Data;
using System.Runtime.CompilerServices;
using Codiciiva.Model;
using Codiciiva.DataAccess;
using Libreria.GestioneTabelle;
using Libreria;
using System.Collections;
using MenuItem = System.Windows.Controls.MenuItem;

namespace Codiciiva.VVModel
{
    public partial class CodiciivaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page for the links; NuovoRaccordo and ModificaRaccordo move focus to its cmbVoce, so it
        /// has to be assigned before either of them runs.
        /// </summary>
        public UCCodiciivaRaccordi UCRI;

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// These commands are set only in VediPageGestione. AggiornaCommand and CancellaCommand are
        /// disposed in EsciPageGestione.
        /// </summary>
        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        /// <summary>
        /// Created once in the constructor and shared by every panel button that
        /// AggiungiBottonePannello adds.
        /// </summary>
        public DelegateCommand PannelloCommand { get; private set; }
       
        /// <summary>
        /// The link commands are created only when the "Raccordi contabili" panel is opened and
        /// stay null until then.
        /// </summary>
        public DelegateCommand NuovoRaccordoCommand { get; private set; }
        public DelegateCommand AggiornaRaccordoCommand { get; private set; }
        public DelegateCommand CancellaRaccordoCommand { get; private set; }


        private ContextMenu popupdescrizione = new ContextMenu();
        public ContextMenu PopupDescrizione
        {
            get { return popupdescrizione; }
            set
            {
                popupdescrizione = value;
                OnPropertyChanged("PopupDescrizione");
            }
        }
        /// <summary>
        /// When false, CreaPopupDescrizione returns null instead of building the menu.
        /// </summary>
        private bool mostrapopupdescrizione;
        public bool MostraPopupDescrizione
        {
            get { return mostrapopupdescrizione; }
            set
            {
                mostrapopupdescrizione = value;
                OnPropertyChanged("MostraPopupDescrizione");
            }
        }

        /// <summary>
        /// Caption of the last panel button clicked, set by btn_Click and read by RichiamoPannello.
        /// A value other than the three known captions makes RichiamoPannello do nothing.
        /// </summary>
        public string PannelloAttivo { get; set; }
        public Controlli.StackPanel Pannello { get; set; }

        /// <summary>
        /// Page stack handed to InfoPage for showing, switching and leaving pages; it is not
        /// created in this class.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Record being edited. The Abilita predicates read its properties, so it is set by
        /// Aggiungi, Modifica or Duplica before the edit page's commands are evaluated.
        /// </summary>
        private Codiciiva.Model.Codiciiva itemcorrente;
        public Codiciiva.Model.Codiciiva ItemCorrente 
        { 
            get { return itemcorrente; }
            set 
            { 
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

       /// <summary>
       /// Link shown in the link form. The link predicates treat null as "disabled", and a
       /// successful save or delete replaces it with a fresh empty object.
       /// </summary>
       private Codiciiva.Model.Raccordoredditi itemraccordo;
       public Codiciiva.Model.Raccordoredditi ItemRaccordo
       {
           get { return itemraccordo; }
           set
           {
               itemraccordo = value;
               OnPropertyChanged("ItemRaccordo");
           }
       }

       private bool beniusati = true;
       public bool BeniUSati
       {
           get { return beniusati; }
           set
           {
               beniusati = value;
               OnPropertyChanged("BeniUSati");
           }
       }
       
       private bool precaricato = true;
       public bool Precaricato
       {
           get { return precaricato; }
           set
           {
               precaricato = value;
               OnPropertyChanged("Precaricato");
           }
       }

       /// <summary>
       /// Lookup lists for the edit combo boxes. caricaliste fills them, and apart from ListaNatura
       /// each one starts with a "Non gestito" entry whose Codice is null.
       /// </summary>
       public ObservableCollection<Tabelle> ListaTipoOperazione { get; set; }
       public ObservableCollection<Tabelle> ListaTipoIntrastat { get; set; }
       public ObservableCollection<Tabelle> ListaPlafondAcquisti { get; set; }
       public ObservableCollection<Tabelle> ListaPlafondVendite { get; set; }
       public ObservableCollection<Tabelle> ListaComunicazioneDatiIvaVendite { get; set; }
       public ObservableCollection<Tabelle> ListaComunicazioneDatiIvaAcquisti { get; set; }
       public ObservableCollection<Tabelle> ListaRimborsoCreditoTrimestrale { get; set; }
       public ObservableCollection<Tabelle> ListaAgenziaViaggi { get; set; }
       public ObservableCollection<Tabelle> ListaBeniUsati { get; set; }
       public ObservableCollection<Tabelle> ListaPercentualeBeniUsati { get; set; }
       public ObservableCollection<Tabelle> ListaNatura { get; set; }
       /// <summary>
       /// Read once in the constructor. LeggiCodiciIva and AggiornaRaccordo take link descriptions
       /// from it by Id, and their First call throws if no item has the requested Id.
       /// </summary>
       public ObservableCollection<Vociredditi> ListaVociRaccordi { get; set; }
       
        /// <summary>
        /// Replaced by a new collection on each LeggiCodiciIva call rather than refilled. The
        /// private setter raises no notification, so AggiornaStato does that.
        /// </summary>
        public ObservableCollection<Model.Codiciiva> ListaCodiciiva { get; private set; }

        /// <summary>
        /// True while the link form is editing a link: NuovoRaccordo and ModificaRaccordo set it,
        /// and a successful save or delete clears it.
        /// </summary>
        private bool swraccordo;
        public bool swRaccordo
        {
            get { return swraccordo; }
            set
            {
                swraccordo = value;
                OnPropertyChanged("swRaccordo");
            }
        }
        /// <summary>
        /// True for an insert (Aggiungi, Duplica) and false for an edit (Modifica). It is passed to
        /// provider.Aggiorna, turns on the duplicate-code check in Aggiorna, and disables
        /// CancellaCommand.
        /// </summary>
        public bool NuovoItem = false;
        private CodiciivaProvider provider;

        /// <summary>
        /// Default view of ListaCodiciiva; it has to be fetched again whenever that collection
        /// object is replaced.
        /// </summary>
        public ICollectionView ListaCodiceIVAView;
        private string filtrocodiceiva = null;
        public string FiltroCodiceIVA
        {
            get { return filtrocodiceiva; }
            set 
            { 
                filtrocodiceiva = value;
                // Assigning the predicate makes the view run it over every item again, so each
                // change of the filter text re-filters the list at once.
                ListaCodiceIVAView.Filter = new Predicate<object>(ListaCodiceIVAViewFiltro);
                //occhio alle minuscole/maisucole x es code completion Pippo/PIPPO
                OnPropertyChanged("FiltroCodiceIVA");
            }
        }
        /// <summary>
        /// Rejects null items. An empty or null filter keeps everything; otherwise both strings are
        /// upper-cased and compared as a substring. Example: filter "esen" becomes "ESEN",
        /// Descrizione "Esente art. 10" becomes "ESENTE ART. 10", and the record is kept.
        /// </summary>
        private bool ListaCodiceIVAViewFiltro( object item )
        {
            var i = (Model.Codiciiva)item;
            if (i == null) return false;
            if (!string.IsNullOrEmpty(FiltroCodiceIVA))
                    if(!i.Descrizione.ToUpper().Contains(FiltroCodiceIVA.ToUpper())) return false;
            return true;
        }


        /// <summary>
        /// The income items are read first because LeggiCodiciIva looks up link descriptions in
        /// them. The view is created last, once ListaCodiciiva exists.
        /// </summary>
        public CodiciivaVVM(CodiciivaProvider provider)
        {
            this.provider = provider;
            ListaVociRaccordi = provider.LeggiVociRaccordo();
            LeggiCodiciIva();
            caricaliste();
            PannelloCommand = new DelegateCommand(o => RichiamoPannello(), o => AbilitaPannelloCommand());
            ListaCodiceIVAView = CollectionViewSource.GetDefaultView(ListaCodiciiva);
        }

        /// <summary>
        /// Replaces the record list with a fresh read from the provider. It then copies into each
        /// link the Descrizione of the income item whose Id equals the link's IdVoceReddito.
        /// </summary>
        private void LeggiCodiciIva()
        {
            ListaCodiciiva = provider.GetCodiciiva();
            foreach (var i in ListaCodiciiva)
            {
                foreach (var itemr in i.ListaRaccordi)
                {
                    itemr.Descrizione = ListaVociRaccordi.First(x => x.Id == itemr.IdVoceReddito).Descrizione;
                }
            }
        }

        /// <summary>
        /// ListaNatura comes from table 139 of GestoreTabelle and is then narrowed by today's date
        /// against two fixed cut-offs. Before the first cut-off, only entries with Id below a fixed
        /// bound are kept. After the second, codes N2, N3 and N6 are dropped. Between the two, the
        /// full list stays. Every other list is built in code.
        /// </summary>
        private void caricaliste()
        {
            //---------------natura--------------------
            ListaNatura = GestoreTabelle.GetTabelle(139, OrdineTabelle.Codice);
            // Sorted again in memory by the Codice string, so a code "N10" would come before "N2".
            ListaNatura = new ObservableCollection<Tabelle>(ListaNatura.OrderBy(x => x.Codice));
            if (DateTime.Now.Date < new DateTime(2020, 10, 01))
                ListaNatura = new ObservableCollection<Tabelle>(ListaNatura.Where(x => x.Id < 39058));
            if (DateTime.Now.Date > new DateTime(2020, 12, 31))
                ListaNatura = new ObservableCollection<Tabelle>(ListaNatura.Where(x => x.Codice != "N2" && x.Codice != "N3" && x.Codice != "N6"));
            
            //------------tipo operazione----------------
            ListaTipoOperazione = new ObservableCollection<Tabelle>();
            // The null Codice entry stands for "no value" in each fixed list below.
            ListaTipoOperazione.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "1", Descrizione = "Imponibile" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "2", Descrizione = "Non Imponibile" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "3", Descrizione = "Esente" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "4", Descrizione = "Imponibile con IVA non esposta" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "5", Descrizione = "Reverse charge" });
            ListaTipoOperazione.Add(new Tabelle() { Codice = "6", Descrizione = "Imponibile comprensivo dell'imposta afferente" });
            
            //------------tipo intrastat----------------
            ListaTipoIntrastat = new ObservableCollection<Tabelle>();
            ListaTipoIntrastat.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTipoIntrastat.Add(new Tabelle() { Codice = "S", Descrizione = "Servizi" });
            ListaTipoIntrastat.Add(new Tabelle() { Codice = "B", Descrizione = "Beni" });

            //------------plafond acquisti----------------
            ListaPlafondAcquisti = new ObservableCollection<Tabelle>();
            ListaPlafondAcquisti.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaPlafondAcquisti.Add(new Tabelle() { Codice = "1", Descrizione = "Interno/Intra" });
            ListaPlafondAcquisti.Add(new Tabelle() { Codice = "2", Descrizione = "Importazioni" });

            //------------plafond vendite-----------------------
            ListaPlafondVendite = new ObservableCollection<Tabelle>();
            ListaPlafondVendite.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaPlafondVendite.Add(new Tabelle() { Codice = "1", Descrizione = "Esportazioni" });

            //------------comunicazione dati iva vendite------------
            ListaComunicazioneDatiIvaVendite = new ObservableCollection<Tabelle>();
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = "1", Descrizione = "Op. Attive CD1 col. 1" });
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = "2", Descrizione = "Op. Attive CD1 col. 2 (di cui non imponibile)" });
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = "3", Descrizione = "Op. Attive CD1 col. 3 (di cui esenti)" });
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = "4", Descrizione = "Op. Attive CD1 col. 4 (di cui intra)" });
            ListaComunicazioneDatiIvaVendite.Add(new Tabelle() { Codice = "5", Descrizione = "Op. Attive CD2 col. 5 (beni strumentali)" });

            //------------comunicazione dati iva acquisti------------
            ListaComunicazioneDatiIvaAcquisti = new ObservableCollection<Tabelle>();
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "1", Descrizione = "Op. Passive CD2 col. 1" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "2", Descrizione = "Op. Passive CD2 col. 2 (di cui non imponibile)" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "3", Descrizione = "Op. Passive CD2 col. 3 (di cui esenti)" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "4", Descrizione = "Op. Passive CD2 col. 4 (di cui intra)" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "5", Descrizione = "Op. Passive CD2 col. 5 (beni strumentali)" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "6", Descrizione = "CD3 col 1 e 2 - Importazioni oro/argento" });
            ListaComunicazioneDatiIvaAcquisti.Add(new Tabelle() { Codice = "7", Descrizione = "CD3 col 3 e 4 - Importazioni rottami" });

            //------------rimb cred trim-----------
            ListaRimborsoCreditoTrimestrale = new ObservableCollection<Tabelle>();
            ListaRimborsoCreditoTrimestrale.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaRimborsoCreditoTrimestrale.Add(new Tabelle() { Codice = "1", Descrizione = "Cess. rottami/argento/oro/edilizia" });
            ListaRimborsoCreditoTrimestrale.Add(new Tabelle() { Codice = "2", Descrizione = "Op. non imp. artt. 8,8 bis,9" });
            ListaRimborsoCreditoTrimestrale.Add(new Tabelle() { Codice = "3", Descrizione = "Altre operazioni" });
            ListaRimborsoCreditoTrimestrale.Add(new Tabelle() { Codice = "4", Descrizione = "Iva dovuta dal cessionario o committente" });

            //-------------agenzia di viaggi---------------
            ListaAgenziaViaggi = new ObservableCollection<Tabelle>();
            ListaAgenziaViaggi.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaAgenziaViaggi.Add(new Tabelle() { Codice = "F", Descrizione = "Fuori CEE" });
            ListaAgenziaViaggi.Add(new Tabelle() { Codice = "C", Descrizione = "Dentro CEE" });
            ListaAgenziaViaggi.Add(new Tabelle() { Codice = "M", Descrizione = "Misto CEE" });
            ListaAgenziaViaggi.Add(new Tabelle() { Codice = "N", Descrizione = "Misto fuori CEE" });

            //--------------------beni usati------------------
            ListaBeniUsati = new ObservableCollection<Tabelle>();
            ListaBeniUsati.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaBeniUsati.Add(new Tabelle() { Codice = "G", Descrizione = "Globale" });
            ListaBeniUsati.Add(new Tabelle() { Codice = "F", Descrizione = "Forfetario" });
            ListaBeniUsati.Add(new Tabelle() { Codice = "A", Descrizione = "Analitico" });

            //----------------percentuale bu-------------
            ListaPercentualeBeniUsati = new ObservableCollection<Tabelle>();
            ListaPercentualeBeniUsati.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaPercentualeBeniUsati.Add(new Tabelle() { Codice = "25", Descrizione = "25" });
            ListaPercentualeBeniUsati.Add(new Tabelle() { Codice = "50", Descrizione = "50" });
            ListaPercentualeBeniUsati.Add(new Tabelle() { Codice = "60", Descrizione = "60" });

        }

        /// <summary>
        /// Starts from the record's IsValid. Saving is refused for a preloaded record outside debug
        /// mode. It is also refused when another record, judged by a different Codice, has
        /// swCorrispettiviVentilazione set while this one does too, or shares this record's
        /// non-zero OrdineGestioneCorrispettivi. Example: record A has order 1, so B edited with
        /// order 1 is disabled, and with 2 it is enabled.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            if (ListaCodiciiva == null) return false;
            var swAggiornaCommand = ItemCorrente.IsValid;
            if (ItemCorrente.Precaricato == true && !InfoGlobali.ModalitaDebug) swAggiornaCommand = false;
            if (ItemCorrente.swCorrispettiviVentilazione == true &&
                ListaCodiciiva.Count() > 0 &&
                ListaCodiciiva.Where(x => x.Codice != ItemCorrente.Codice && x.swCorrispettiviVentilazione == true).Count() > 0)
                    swAggiornaCommand = false; //esiste un altro campo uguale quindi non si puo aggiornare
            if (!ItemCorrente.OrdineGestioneCorrispettivi.IsNullOrZero() &&
                ListaCodiciiva.Count() > 0 &&
                ListaCodiciiva.Where(x => x.Codice != ItemCorrente.Codice && x.OrdineGestioneCorrispettivi == ItemCorrente.OrdineGestioneCorrispettivi).Count() > 0)
                    swAggiornaCommand = false ;//esiste un altro campo uguale quindi non si puo aggiornare
            return swAggiornaCommand;
        }

        /// <summary>
        /// Deleting is refused for preloaded records outside debug mode and for a record not yet
        /// saved (NuovoItem).
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ItemCorrente.Precaricato == true && !InfoGlobali.ModalitaDebug) return false;
            if (ControlloCommand()) return true;
            return false;

        }

        /// <summary>
        /// Panel switching is blocked while the current record is not valid.
        /// </summary>
        private bool AbilitaPannelloCommand()
        {
            return ItemCorrente.IsValid;
        }

        /// <summary>
        /// False while the current record is a new insert.
        /// </summary>
        private bool ControlloCommand()
        {
            if (NuovoItem) return false;
            return true;
        }

        /// <summary>
        /// Announces ListaCodiciiva again so bindings pick up the collection that LeggiCodiciIva
        /// replaced.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaCodiciiva");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            var handler = PropertyChanged;
            if (handler != null)
                handler(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Starts an insert with an empty record and opens the edit page.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Model.Codiciiva();
            NuovoItem = true;
            VediPageGestione();
        }

        /// <summary>
        /// ItemCorrente becomes the list's own object, so edits on the form change that row in
        /// place. EsciPageGestione later replaces the whole list with a fresh read.
        /// </summary>
        public void Modifica(Model.Codiciiva item)
        {
            ItemCorrente = new Model.Codiciiva();
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        /// <summary>
        /// Reloads the records from the provider, leaves the edit page, releases the two edit
        /// commands and notifies the new list.
        /// </summary>
        public void EsciPageGestione()
        {
            LeggiCodiciIva();
            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            AggiornaStato();
            // LeggiCodiciIva created a new collection, so the old view and bridator filter no longer
            // apply. Both are set again here.
            ListaCodiceIVAView = CollectionViewSource.GetDefaultView(ListaCodiciiva);
            ListaCodiceIVAView.Filter = new Predicate<object>(ListaCodiceIVAViewFiltro);
        }

        public void VediPageGestione()
        {
            // The commands are created before the page is shown, whose buttons bind them as it is
            // built; they read the current ItemCorrente state through the Abilita methods.
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaAggiornaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            InfoPage.VediPage<UCCodiciivaGestione>(ListaUC, this);
        }

        /// <summary>
        /// Clones the current record and clears Codice so the copy needs a code of its own.
        /// OrdineGestioneCorrispettivi is cleared so the copy does not clash with the original
        /// under the uniqueness rule in AbilitaAggiornaCommand. swCorrispettiviVentilazione is
        /// kept, so a copy of a record with that flag set stays unsaveable until the flag is
        /// cleared.
        /// </summary>
        public void Duplica()
        {
            var i = new Codiciiva.Model.Codiciiva();
            i = (Codiciiva.Model.Codiciiva)ItemCorrente.Clone();
            i.Codice = "";
            i.OrdineGestioneCorrispettivi = null;
            ItemCorrente = new Model.Codiciiva();
            ItemCorrente = i;
            // The copy is saved as an insert, so Aggiorna runs bridator duplicate-code check.
            NuovoItem = true;
        }
        
        /// <summary>
        /// For an insert, any existing record with exactly the same Codice (case-sensitive) blocks
        /// the save with a message. If the provider returns false, the page stays open with the
        /// data entered. Only a successful save leaves the page.
        /// </summary>
        public void Aggiorna()
        {
            if (NuovoItem == true)
                if (ListaCodiciiva.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (provider.Aggiorna(ItemCorrente, NuovoItem) == false) return;
            EsciPageGestione();
        }
        
        /// <summary>
        /// The confirmation defaults to No. A failed provider delete leaves the page open.
        /// </summary>
        public void Cancella()
        {

            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (provider.Cancella(ItemCorrente) == false) return;
            EsciPageGestione();
        }

        /// <summary>
        /// Picks the sub-page by the caption btn_Click stored. Opening the link panel creates its
        /// three commands anew each time.
        /// </summary>
        private void RichiamoPannello()
        {
            switch (PannelloAttivo)
            {
                case "Dati generali":
                    InfoPage.CambiaPage<UCCodiciivaGestione>(ListaUC, this);
                    break;
                case "Raccordi contabili":
                    NuovoRaccordoCommand = new DelegateCommand(o => NuovoRaccordo(), o => AbilitaNuovoRaccordoCommand());
                    AggiornaRaccordoCommand = new DelegateCommand(o => AggiornaRaccordo(), o => AbilitaAggiornaRaccordoCommand());
                    CancellaRaccordoCommand = new DelegateCommand(o => CancellaRaccordo(), o => AbilitaCancellaRaccordoCommand());
                    InfoPage.CambiaPage<UCCodiciivaRaccordi>(ListaUC, this);
                    break;
                case "Regimi IVA speciali":
                    InfoPage.CambiaPage<UCCodiciivaRegimiIVA>(ListaUC, this);
                    break;
            }
        }

        /// <summary>
        /// Rebuilds the panel from scratch. The link panel button is added only when
        /// InfoGlobali.ModuloUtente is 2, so RichiamoPannello can reach that case only then.
        /// </summary>
        internal void CreaPannelloCodiciiva(Controlli.StackPanel stackPanel1)
        {
            Pannello = stackPanel1;
            stackPanel1.Children.Clear();
            AggiungiBottonePannello("Dati generali");
            AggiungiBottonePannello("Regimi IVA speciali");
            if(InfoGlobali.ModuloUtente==2) AggiungiBottonePannello("Raccordi contabili"); 
        }

        /// <summary>
        /// Adds a panel button: its click records the caption (btn_Click), then its command opens
        /// that panel (RichiamoPannello).
        /// </summary>
        private void AggiungiBottonePannello(string testo)
        {
            Controlli.Button btn = new Controlli.Button();
            btn.Content = testo;
            btn.HorizontalAlignment = HorizontalAlignment.Stretch;
            btn.Click += btn_Click;
            btn.Command = PannelloCommand;
            Pannello.Children.Add(btn);
        }

        /// <summary>
        /// A new link is refused only for preloaded records outside debug mode.
        /// </summary>
        private bool AbilitaNuovoRaccordoCommand()
        {
            var swCommand = true;
            if (ItemCorrente.Precaricato == true && !InfoGlobali.ModalitaDebug) swCommand = false;
            return swCommand;
        }

        /// <summary>
        /// Saving a link needs an ItemRaccordo with an income item chosen, a record that is not
        /// preloaded (outside debug mode), and no other link of this record with the same
        /// IdVoceReddito. Example: the record has link Id 5 on item 12, so a new link (Id 0) on
        /// item 12 is disabled, and on item 13 it is enabled.
        /// </summary>
        private bool AbilitaAggiornaRaccordoCommand()
        {
            var swCommand = true;
            if (ItemCorrente.Precaricato == true && !InfoGlobali.ModalitaDebug) swCommand = false;
            if (ItemRaccordo == null) swCommand = false;
            else
            {
                if (ItemCorrente.ListaRaccordi.Where(z => z.IdVoceReddito == ItemRaccordo.IdVoceReddito && z.Id != ItemRaccordo.Id).Count() > 0) swCommand = false;//esiste un altro campo uguale quindi non si puo aggiornare
                if (ItemRaccordo.IdVoceReddito.IsNullOrZero()) swCommand = false;
            }
            return swCommand;
        }

        /// <summary>
        /// Only a link already saved (Id not 0) can be deleted, and never on a preloaded record
        /// outside debug mode.
        /// </summary>
        private bool AbilitaCancellaRaccordoCommand()
        {
            var swCommand = true;
            if (ItemRaccordo == null) swCommand = false;
            else
            {
                if (ItemCorrente != null && ItemCorrente.Precaricato == true && !InfoGlobali.ModalitaDebug) swCommand = false;
                else
                {
                    if (ItemRaccordo.Id == 0) swCommand = false;
                }
            }
            return swCommand;
        }
        /// <summary>
        /// A new link belongs to the current record's Codice and gets the defaults "+" and "S"
        /// before focus moves to the income-item combo.
        /// </summary>
        public void NuovoRaccordo()
        {
            ItemRaccordo = new Codiciiva.Model.Raccordoredditi();
            ItemRaccordo.CodiceIva = ItemCorrente.Codice;
            ItemRaccordo.TipoOperazione = "+";
            ItemRaccordo.TipoImportoPianoconti = "S";
            swRaccordo = true;
            UCRI.cmbVoce.Focus();
        }
        /// <summary>
        /// The description is taken from the chosen income item first. A new link (Id 0) is added
        /// to the record's list before the provider call. After a successful save the form is
        /// emptied and leaves edit mode.
        /// </summary>
        public void AggiornaRaccordo()
        {
            ItemRaccordo.Descrizione = ListaVociRaccordi.First(x => x.Id == ItemRaccordo.IdVoceReddito).Descrizione;
            if (ItemRaccordo.Id == 0) ItemCorrente.ListaRaccordi.Add(ItemRaccordo);
            if (provider.AggiornaRaccordo(ItemRaccordo) == false) return;
            ItemRaccordo = new Codiciiva.Model.Raccordoredditi();
            swRaccordo = false;
        }
        /// <summary>
        /// Loads a link into the form for editing and moves focus to the income-item combo.
        /// </summary>
        public void ModificaRaccordo(Codiciiva.Model.Raccordoredditi item)
        {
            ItemRaccordo = new Codiciiva.Model.Raccordoredditi();
            // The edit works on a copy, so the row in the list keeps bridator values while the form is
            // being changed.
            GestioneDB.CopiaProprieta<Codiciiva.Model.Raccordoredditi, Codiciiva.Model.Raccordoredditi>(item, ItemRaccordo);
            swRaccordo = true;
            UCRI.cmbVoce.Focus();
        }
        /// <summary>
        /// ItemRaccordo can be a copy made by ModificaRaccordo, so the list's own row is found by
        /// Id before it is removed. The form is then emptied.
        /// </summary>
        public void CancellaRaccordo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (provider.CancellaRaccordo(ItemRaccordo) == false) return;
            ItemRaccordo = ItemCorrente.ListaRaccordi.First(x => x.Id == ItemRaccordo.Id);
            ItemCorrente.ListaRaccordi.Remove(ItemRaccordo);
            ItemRaccordo = new Codiciiva.Model.Raccordoredditi();
            swRaccordo = false;
        }

        /// <summary>
        /// Stores the clicked button's caption for RichiamoPannello.
        /// </summary>
        private void btn_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            Controlli.Button button = (Controlli.Button)sender;
            PannelloAttivo = button.Content.ToString();
        }

        /// <summary>
        /// The menu has a header with the record's description, a separator and nine fixed entries,
        /// each carrying chiudipage in its Tag. The header item has no click handler, so only the
        /// entries change anything.
        /// </summary>
        internal ContextMenu CreaPopupDescrizione(bool chiudipage)
        {
            if (MostraPopupDescrizione == false) return null;
            // One menu object is reused, so bridator items are cleared first to keep them from piling
            // up on each opening.
            PopupDescrizione.Items.Clear();
            MenuItem mihead = new MenuItem();
            mihead.Header = ItemCorrente.Descrizione;
            PopupDescrizione.Items.Add(mihead);
            PopupDescrizione.Items.Add(new Separator());
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Operazione non soggetta", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Operazione non imponibile", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Operazione esente", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Regime del margine - beni usati", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Regime del margine - oggetti d'arte", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Regime del margine - oggetti di antiquariato", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Regime del margine - oggetti da collezione", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Regime del margine - agenzie di viaggio", chiudipage));
            PopupDescrizione.Items.Add(CreaRigoPopupDescrizione("Split payment - scissione dei pagamenti", chiudipage));
            return PopupDescrizione;
        }

        private MenuItem CreaRigoPopupDescrizione(string Content, bool chiudipage)
        {
            MenuItem menuitem = new MenuItem();
            menuitem.Header = Content;
            menuitem.Click += new RoutedEventHandler(EseguiComandoPopupDescrizione);
            menuitem.Tag = chiudipage;
            return menuitem;
        }

        /// <summary>
        /// Writes the chosen entry's text in upper case to DescrizioneStampa, for example
        /// "Operazione esente" becomes "OPERAZIONE ESENTE", and then closes the menu.
        /// </summary>
        public void EseguiComandoPopupDescrizione(object sender, RoutedEventArgs e)
        {
            var mi = (MenuItem)sender;
            ItemCorrente.DescrizioneStampa = mi.Header.ToString().ToUpper();
            PopupDescrizione.IsOpen = false;
        }

    }
}
