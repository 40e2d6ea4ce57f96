/*
 * Drives the product category screens. The constructor loads categories, item groupings, colours,
 * sub-accounts and category codes from the provider and shared libraries; the view model then
 * serves a tree view, an add/edit page and a merge dialog. Aggiungi or Modifica sets ItemCorrente
 * and NuovoItem and opens the page. Aggiorna or Cancella calls the provider and, on success,
 * reloads the list and closes the page. Save and delete commands are gated by checks on
 * validation, counter order clashes and child categories.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using Libreria;
using Controlli.Command;
using GruppiMerceologici.Model;
using GruppiMerceologici.DataAccess;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;


namespace GruppiMerceologici.VVModel
{
    public class GruppiMerceologiciVVM : INotifyPropertyChanged
    {
       
        
        #region Definizioni
        /// <summary>
        /// Page stack handed to InfoPage.VediPage and InfoPage.EsciPage; it is set from outside
        /// this class and must be in place before VediPageGestione runs.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private GruppiMerceologici.Model.GruppiMerceologici itemcorrente;

        /// <summary>
        /// Source of category reads, writes, deletes and merges; assigned once in the constructor.
        /// </summary>
        GruppiMerceologici.DataAccess.GruppiMerceologiciProvider provider;
        #endregion Definizioni

        #region Proprietà
   
        #region Lista

        #region item

        public GruppiMerceologici.Model.GruppiMerceologici ItemCorrente
        {
            get { return itemcorrente; }
            set
            {

                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        #endregion item

        /// <summary>
        /// Plain auto-property that raises no notification itself; EsciPageGestione calls
        /// AggiornaStato after replacing it so bindings see the new list.
        /// </summary>
        public ObservableCollection<GruppiMerceologici.Model.GruppiMerceologici> ListaGruppiMerceologici { get; set; }
        /// <summary>
        /// Flat, indented copy of the tree built by GetElenco; its items carry only Descrizione.
        /// </summary>
        public ObservableCollection<GruppiMerceologici.Model.GruppiMerceologici> ElencoGruppiMerceologici { get; set; }

        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }

        /// <summary>
        /// Rebuilt on each Accorpa call; Accorpa reads the Selezionato ticks on these items after
        /// the dialog closes.
        /// </summary>
        public ObservableCollection<GruppiMerceologici.Model.GruppiMerceologiciAccorpabili> ListaGruppiMerceologiciAccorpabili { get; set; }

        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacolori;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaColori {
            get { return listacolori; }
            set
            {

                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        GruppiMerceologici.Model.GruppiMerceologiciAccorpabili elementodaaccorpare;
        public GruppiMerceologici.Model.GruppiMerceologiciAccorpabili ElementoDaAccorpare
        {
            get { return elementodaaccorpare; }
            set
            {

                elementodaaccorpare = value;
                OnPropertyChanged("ElementoDaAccorpare");
            }
        }
        GruppiMerceologici.Model.GruppiMerceologici filtrogruppomerce;
        public GruppiMerceologici.Model.GruppiMerceologici FiltroGruppoMerce
        {
            get { return filtrogruppomerce; }
            set
            {

                filtrogruppomerce = value;
                OnPropertyChanged("FiltroGruppoMerce");
            }
        }
        #endregion Lista


        #region Gestione Listini e Mix

        /// <summary>
        /// Each visibility flag is settled once in the constructor and is not recomputed
        /// afterwards.
        /// </summary>
        private Visibility swhotel;
        public Visibility swHotel
        {
            get
            {
                return swhotel;
            }
            set
            {

                swhotel = value;
                OnPropertyChanged("swHotel");
            }
        }

        private Visibility swmagazzino;
        public Visibility swMagazzino
        {
            get
            {
                return swmagazzino;
            }
            set
            {

                swmagazzino = value;
                OnPropertyChanged("swMagazzino");
            }
        }
        private Visibility swsian;
        public Visibility swSian
        {
            get
            {
                return swsian;
            }
            set
            {

                swsian = value;
                OnPropertyChanged("swSian");
            }
        }

        #endregion Gestione Listini e Mix

        /// <summary>
        /// Item groupings loaded once in the constructor; only their OrdineVenditaBanco is used
        /// here, to block duplicate counter orders.
        /// </summary>
        public ObservableCollection<GruppiMerceologici.Model.Raggruppamentoarticoli> ListaRaggruppamenti { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> ListaCategoriaSian { get; set; }

        #endregion Proprietà

        #region Comandi
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        /// <summary>
        /// Save stays disabled while the item fails validation or bridator counter order is already
        /// taken by another category or by an item grouping, so a counter slot has a single owner.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            
            // IsValid is whatever the most recent indexer query on the item left, so this depends
            // on the bound fields having been validated.
            bool abilita = ItemCorrente.IsValid;

            // Example: when editing category Id 5 with order 3, save is disabled if category Id 8
            // or any grouping also has order 3. The list's own entry for Id 5 does not count.
            if (!ItemCorrente.OrdineVenditaBanco.IsNullOrZero())
            {
                // The item is excluded by Id so that saving an existing category does not clash
                // with bridator own order.
                if (ListaGruppiMerceologici.Where(x => x.Id != ItemCorrente.Id && x.OrdineVenditaBanco == ItemCorrente.OrdineVenditaBanco).Count() > 0
                || ListaRaggruppamenti.Where(x => x.OrdineVenditaBanco == ItemCorrente.OrdineVenditaBanco).Count() > 0)
                    abilita = false;
            }

            return abilita;
        }

        /// <summary>
        /// Delete is allowed only for a saved item (Id not 0) that no other category names as bridator
        /// parent.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            
            // Example: a new item has Id 0 and is blocked by the Id check. A saved Id 12 is
            // blocked while any category has IdParent 12. A null IdParent never equals an Id, so
            // top-level categories are not counted as children.
            bool abilita = true;

            if (ListaGruppiMerceologici.Where(x => x.IdParent == ItemCorrente.Id).Count() > 0)
                abilita = false;

            if (ItemCorrente.Id == 0)
                abilita = false;

            return abilita;
        }

        #endregion Comandi
       
        #region inizializza

        /// <summary>
        /// Loads all lookup data once, so later changes to colours, groupings, sub-accounts or
        /// codes are not seen by this instance. Both command predicates dereference ItemCorrente,
        /// so it must be non-null whenever the commands are queried.
        /// </summary>
        public GruppiMerceologiciVVM(GruppiMerceologiciProvider provider)
        {
            this.provider = provider;

            ListaColori = this.provider.GetCaricaColoriZENRELOR();

            ListaGruppiMerceologici = this.provider.GetGruppiMerceologici();
            ListaRaggruppamenti = provider.GetRaggruppamenti();


            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(null, "E", "S",null);

           

            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
           

            // Each flag starts Hidden and becomes Visible in debug mode or when its modules are
            // active today. swHotel and swMagazzino use the same test on modules 6 and 7, while
            // swSian uses module 74.
            swHotel = System.Windows.Visibility.Hidden;
            if (((InfoGlobali.ModalitaDebug == true || (Libreria.Varie.controlloattivazionemodulo(6, DateTime.Today) == true || Libreria.Varie.controlloattivazionemodulo(7, DateTime.Today) == true))))
                swHotel = System.Windows.Visibility.Visible;

            swMagazzino = System.Windows.Visibility.Hidden;
            if (((InfoGlobali.ModalitaDebug == true || (Libreria.Varie.controlloattivazionemodulo(6, DateTime.Today) == true || Libreria.Varie.controlloattivazionemodulo(7, DateTime.Today) == true))))
                swMagazzino = System.Windows.Visibility.Visible;

            swSian = System.Windows.Visibility.Hidden;
            if (InfoGlobali.ModalitaDebug == true || Libreria.Varie.controlloattivazionemodulo(74, DateTime.Today) == true)
                swSian = System.Windows.Visibility.Visible;
            ListaCategoriaSian = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("02", true);

        }
        #endregion inizializza

        #region EVENTI

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Passed to provider.Aggiorna to say whether ItemCorrente is new; Aggiungi sets it to true
        /// and Modifica to false.
        /// </summary>
        public bool NuovoItem = false;

        #endregion EVENTI

        #region Metodi


        /// <summary>
        /// Rebuilds the tree from scratch. Roots are the categories with a null IdParent, sorted by
        /// Descrizione; each is expanded, named "Tree" plus its Id and filled with children by
        /// treenodi.
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreeGruppiMerceologici)
        {
            TreeGruppiMerceologici.Items.Clear();

            //carico i primi nodi

            foreach (GruppiMerceologici.Model.GruppiMerceologici li in ListaGruppiMerceologici.Where(x => x.IdParent == null).OrderBy(o => o.Descrizione))
            {
                // A root with Id 0 is left out of the tree.
                if (li.Id != 0)
                {
                    System.Windows.Controls.TreeViewItem treeitem = new System.Windows.Controls.TreeViewItem();
                    treeitem.Name = "Tree" + li.Id;
                    treeitem.Header = li.Descrizione;
                    treeitem.IsExpanded = true;
                    treenodi(treeitem, li.Id);
                    TreeGruppiMerceologici.Items.Add(treeitem);
                }



            }

        }

        /// <summary>
        /// Depth-first: each child is filled with all its own descendants before it is attached to
        /// li, and siblings are sorted by Descrizione at every level.
        /// </summary>
        private void treenodi(System.Windows.Controls.TreeViewItem li, int idparent)
        {
            foreach (GruppiMerceologici.Model.GruppiMerceologici s in ListaGruppiMerceologici.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione))
            {
                System.Windows.Controls.TreeViewItem treeitem = new System.Windows.Controls.TreeViewItem();
                treeitem.Name = "Tree" + s.Id;
                treeitem.Header = s.Descrizione;
                treeitem.IsExpanded = true;
                treenodi(treeitem, s.Id);
                li.Items.Add(treeitem);
            }
        }



        /// <summary>
        /// Raises the change for ListaGruppiMerceologici, because its auto-property does not notify
        /// when reassigned.
        /// </summary>
        private void AggiornaStato() {
            OnPropertyChanged(nameof(ListaGruppiMerceologici));

        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiungi()
        {
            // Starts from an empty record, so Descrizione is empty and the indexer keeps IsValid
            // false until it is filled in.
            ItemCorrente = new GruppiMerceologici.Model.GruppiMerceologici();
            NuovoItem = true;

            VediPageGestione();

        }
        public void Aggiungi(int id)
        {
            ItemCorrente = new GruppiMerceologici.Model.GruppiMerceologici();
            // Presets the parent so the new category is created under the category with this id.
            ItemCorrente.IdParent = id;
            NuovoItem = true;

            VediPageGestione();

        }

        public void Modifica(GruppiMerceologici.Model.GruppiMerceologici item)
        {
            ItemCorrente = new GruppiMerceologici.Model.GruppiMerceologici();
            // Edits act on the same instance held in ListaGruppiMerceologici; EsciPageGestione
            // later replaces that list with a fresh load from the provider.
            ItemCorrente = item;
            NuovoItem = false;

         VediPageGestione();

        }

        public void EsciPageGestione()
        {
            // The list is reloaded before the page is closed, and AggiornaStato runs afterwards,
            // so the screen shown next binds to fresh data.
            ListaGruppiMerceologici = provider.GetGruppiMerceologici();


            Libreria.InfoPage.EsciPage(ListaUC);


            AggiornaStato();

        }

        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCGruppiMerceologiciGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // Only a direct self-reference is rejected. A new record has Id 0 and a null IdParent,
            // so it passes this check.
            if(itemcorrente.IdParent== itemcorrente.Id)
            {
                MessageBox.Show("Impossibile definire se stesso come gruppo di appartenenza!", Libreria.InfoGlobali.TitoloMessaggio);
                return;

            }

            // The page stays open when the provider reports failure.
            if (provider.Aggiorna(ItemCorrente, NuovoItem))
            {
                EsciPageGestione();
            }
        }

        public void Cancella()
        {

            // Repeats the child check of AbilitaCancellaCommand, so a category that still has
            // children is refused with a message even when Cancella is called directly.
            if ((ListaGruppiMerceologici.Where(x=>x.IdParent==itemcorrente.Id).FirstOrDefault()!=null))
            {
                MessageBox.Show("Gruppo merceologico non cancellabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // No is passed as the default result; only Yes goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)

                return;


            if (provider.Cancella(ItemCorrente))
            {
                EsciPageGestione();
            }
        }

        /// <summary>
        /// Asks the provider directly rather than searching the in-memory list.
        /// </summary>
        internal GruppiMerceologici.Model.GruppiMerceologici GetGruppo(int id)
        {
            return provider.GetGruppo(id);
        }

        /// <summary>
        /// Merges each ticked category into the current one. The candidates are every other
        /// category, each copied so bridator ticking does not touch the main list.
        /// </summary>
        internal void Accorpa()
        {
            // The candidate list is rebuilt on each call; it leaves out the current item by Id and
            // is sorted by Descrizione.
            ListaGruppiMerceologiciAccorpabili = new ObservableCollection<GruppiMerceologiciAccorpabili>();

            foreach (GruppiMerceologici.Model.GruppiMerceologici li in ListaGruppiMerceologici.Where(x => x.Id != ItemCorrente.Id).OrderBy(x => x.Descrizione))
            {
                ListaGruppiMerceologiciAccorpabili.Add(new GruppiMerceologiciAccorpabili(li));
            }


            // ShowDialog blocks until the dialog closes, so the ticks are read only after the user
            // has finished.
            WPFGruppiMerceologici wPFGruppiMerceologici = new WPFGruppiMerceologici(this);
            wPFGruppiMerceologici.ShowDialog();

            // With nothing ticked there is nothing to merge, so the method returns without asking
            // for confirmation.
            if (ListaGruppiMerceologiciAccorpabili.Where(x => x.Selezionato == true).Count() == 0)
                return;

            if (MessageBox.Show("Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
            {
                return;

            }

            // Each ticked category is merged into ItemCorrente with one provider call, passing the
            // ticked Id first and the current Id second. The list is reloaded only after all calls
            // have run.
            foreach (GruppiMerceologici.Model.GruppiMerceologiciAccorpabili elemento in ListaGruppiMerceologiciAccorpabili.Where(x => x.Selezionato == true))
            {
                provider.Accorpa(elemento.Id, ItemCorrente.Id);
            }
            ListaGruppiMerceologici = provider.GetGruppiMerceologici();

            MessageBox.Show("Operazione Completata");



        }

        /// <summary>
        /// Flattens the tree's current items into ElencoGruppiMerceologici. Each root adds its
        /// header unchanged, then treelenco adds every descendant depth-first with an indent.
        /// </summary>
        internal void GetElenco(Controlli.TreeView treeView1)
        {
            ElencoGruppiMerceologici = new ObservableCollection<Model.GruppiMerceologici>();
            ElencoGruppiMerceologici.Clear();


            foreach (System.Windows.Controls.TreeViewItem li in treeView1.Items)
            {
                var spazi = "";
                GruppiMerceologici.Model.GruppiMerceologici item = new Model.GruppiMerceologici();
                item.Descrizione = li.Header.ToString();
                ElencoGruppiMerceologici.Add(item);

                treelenco(li, spazi);

            }




        }
        private void treelenco(System.Windows.Controls.TreeViewItem treeitem, string spazi)
        {

            // The indent grows by five spaces per level. The first level gets three spaces and "-
            // ", the next gets eight spaces and "- ", then thirteen, so the list reads like an
            // outline.
            if (spazi == "")
                spazi = "   - ";
            else
                spazi = "     " + spazi;

            foreach (System.Windows.Controls.TreeViewItem li in treeitem.Items)
            {
                GruppiMerceologici.Model.GruppiMerceologici item = new Model.GruppiMerceologici();
                item.Descrizione = spazi + li.Header;
                ElencoGruppiMerceologici.Add(item);

                treelenco(li, spazi);
            }

        }


        #endregion Metodi





    }
}
