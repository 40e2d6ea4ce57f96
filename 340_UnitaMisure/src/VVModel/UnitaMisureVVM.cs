/*
 * View model shared by the list page, the edit page and the merge dialog. It loads the records
 * from the provider and builds the type list plus a fixed list of one to three measures.
 * ItemCorrente is the record on the edit page, and NuovoItem tells insert from update when saving.
 * Pages are pushed onto and popped off ListaUC. After every save or delete, leaving the edit page
 * reloads the list and rebuilds its filtered view. Accorpa lets the user pick other records and
 * asks the provider to merge each one into ItemCorrente.
 */
using System.Collections.ObjectModel;
using System;
using System.Linq;
using System.Windows;
using System.Collections;
using UnitaMisure.Model;
using System.Windows.Controls;
using System.Collections.Generic;
using Controlli.Command;
using Libreria;
using UnitaMisure.DataAccess;
using Libreria.GestioneTabelle;
using System.ComponentModel;
using System.Windows.Data;

namespace UnitaMisure.VVModel
{
    public class UnitaMisureVVM : INotifyPropertyChanged
    {
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        /// <summary>
        /// Filled by Page1 with the list control before any navigation; VediPage and EsciPage work
        /// on this stack.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private Model.UnitaMisure itemcorrente;
        public event PropertyChangedEventHandler PropertyChanged;
        private Model.UnitaMisure elementodaaccorpare;


        private UnitaMisureProvider provider;
        /// <summary>
        /// The default view belongs to one collection instance, so it is fetched again whenever
        /// ListaUnitaMisure is replaced.
        /// </summary>
        public ICollectionView ListaUnitaMisureView;
        
        public Model.UnitaMisure ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }



        public Model.UnitaMisure ElementoDaAccorpare
        {
            get { return elementodaaccorpare; }
            set
            {
                elementodaaccorpare = value;
                OnPropertyChanged("ElementoDaAccorpare");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiUnitaMisure { get; set; }
        public ObservableCollection<Model.UnitaMisure> ListaUnitaMisure { get; set; }
        public ObservableCollection<Model.UnitaMisureAccorpabili> ListaUnitaMisureAccorpabili { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaNumeroMisure { get; set; }

        /// <summary>
        /// Set by Aggiungi and cleared by Modifica; Aggiorna checks for a duplicate code only when
        /// it is true and passes it to the provider.
        /// </summary>
        public Boolean NuovoItem = false;

        private String filtrounitamisure = null;
        public String FiltroUnitaMisure
        {
            get { return filtrounitamisure; }
            set
            {
                filtrounitamisure = value;
                // Setting Filter makes the view refresh, so the new text applies at once.
                ListaUnitaMisureView = CollectionViewSource.GetDefaultView(ListaUnitaMisure);
                ListaUnitaMisureView.Filter = ListaUnitaMisureViewFiltro;
                OnPropertyChanged("FiltroUnitaMisure");
            }
        }

        private bool ListaUnitaMisureViewFiltro(object item)
        {
            Model.UnitaMisure temp = (Model.UnitaMisure)item;
            if (temp == null)
                return false;
            else
            {
                // Case-insensitive substring match on Descrizione: the filter "metr" keeps "Metri
                // quadri"; a null or empty filter keeps every item.
                if (!String.IsNullOrEmpty(FiltroUnitaMisure))
                    if (!temp.Descrizione.ToUpper().Contains(FiltroUnitaMisure.ToUpper()))
                        return false;
                return true;
            }
        }

        public UnitaMisureVVM(UnitaMisureProvider provider)
        {
            this.provider = provider;

            ListaUnitaMisure = this.provider.GetUnitaMisure();
            ListaTipiUnitaMisure = GestoreTabelle.GetTabelle(25);
            // Fixed entries with Ids 1 to 3; the edit page looks up Id 1 when it forces a single
            // measure.
            ListaNumeroMisure = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaNumeroMisure.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Codice = "uno", Descrizione = "Una Misura" });
            ListaNumeroMisure.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Codice = "due", Descrizione = "Due Misure" });
            ListaNumeroMisure.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Codice = "tre", Descrizione = "Tre Misure" });
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => (AbilitaAggiornaCommand()));
            CancellaCommand = new DelegateCommand(o => Cancella(), o => (AbilitaCancellaCommand()));
            ListaUnitaMisureView = CollectionViewSource.GetDefaultView(ListaUnitaMisure);

        }

        /// <summary>
        /// Only one record may be the default: if ItemCorrente (Id 5) has swDefault and record Id 2
        /// has it too, nr is 1, saving is disabled and IsDuplicate is set. Otherwise the result is
        /// the IsValid flag last set by the validation indexer.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            int nr = 0;

            if (ItemCorrente.swDefault)
            {
                nr = ListaUnitaMisure.Where(x => x.swDefault == true && x.Id != ItemCorrente.Id).Count();
            }
            bool f = ItemCorrente.IsValid;
            if (nr != 0)
            {
                f = false;
                ItemCorrente.IsDuplicate = true;
            }

            return f;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            else return false;
        }

        /// <summary>
        /// An Id of 0 marks an unsaved record, so deletion stays disabled for new items.
        /// </summary>
        private bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0) return false;
            return true;
        }

        private void AggiornaStato()
        {
            // Notifies bindings that ListaUnitaMisure may now be a different collection instance.
            OnPropertyChanged("ListaUnitaMisure");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiungi()
        {
            ItemCorrente = new Model.UnitaMisure();
            NuovoItem = true;
            VediPageGestione();
        }

        public void Modifica(Model.UnitaMisure item)
        {
            ItemCorrente = new Model.UnitaMisure();
            // The selected instance itself becomes ItemCorrente, so edits on the form change the
            // listed object directly; leaving the page reloads the list from the provider.
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // The order matters: reload, pop the edit page, then fetch the view of the new
            // collection and re-attach the filter before notifying.
            ListaUnitaMisure = provider.GetUnitaMisure();
            InfoPage.EsciPage(ListaUC);

            ListaUnitaMisureView = CollectionViewSource.GetDefaultView(ListaUnitaMisure);
            ListaUnitaMisureView.Filter = ListaUnitaMisureViewFiltro;
            AggiornaStato();
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCUnitaMisureGestione>(ListaUC, this);
        }


        public void Aggiorna()
        {
            // Only new records are checked, and codes are compared exactly: "KG" and "kg" count as
            // different.
            if (NuovoItem && ListaUnitaMisure.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            // When the provider reports failure, the edit page stays open with the data entered.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem)) return;
            
            EsciPageGestione();
            AggiornaStato();
        }

        public void Cancella()
        {
            // No is the default button, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.Cancella(ItemCorrente)) return;
            EsciPageGestione();
            AggiornaStato();

        }

        /// <summary>
        /// Builds the candidates as copies of every other record ordered by Codice and shows them
        /// in a modal dialog. If anything is ticked and the user confirms, each ticked Id is passed
        /// to the provider together with ItemCorrente.Id, then the list is reloaded.
        /// </summary>
        internal void Accorpa()
        {
            ListaUnitaMisureAccorpabili = new ObservableCollection<UnitaMisureAccorpabili>();
            foreach (Model.UnitaMisure k in ListaUnitaMisure.Where(x => x.Id != ItemCorrente.Id).OrderBy(o => o.Codice))
            {
                ListaUnitaMisureAccorpabili.Add(new UnitaMisureAccorpabili(k));
            }

            WPFUnitaMisure wpf = new WPFUnitaMisure(this);
            wpf.ShowDialog();
            // Cancelling the dialog clears every tick, so this returns before the confirmation.
            if (ListaUnitaMisureAccorpabili.Where(x => x.Selezionato == true).Count() == 0) return;

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;

            foreach (UnitaMisureAccorpabili itemelim in ListaUnitaMisureAccorpabili.Where(x => x.Selezionato == true))
            {
                provider.Accorpa(itemelim.Id, ItemCorrente.Id);

            }

            ListaUnitaMisure = provider.GetUnitaMisure();
            MessageBox.Show("Operazione Completata");
        }

    }
}
