/*
 * View model shared by the producer list, edit view and merge window. It holds the producer
 * collection and its filtered view, the item being edited, and a stack of user controls for
 * navigation. Aggiungi and Modifica set ItemCorrente and call VediPageGestione, which creates the
 * save and delete commands and pushes the edit view. Aggiorna, Cancella and the exit button all
 * end in EsciPageGestione, which reloads data from the provider, pops the view, disposes both
 * commands and reattaches the filter. ListaUC has to be assigned before any navigation.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows;
using System.Windows.Data;
using System.Linq;
using Model = Produttori.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;

namespace Produttori.VVModel
{
    public class ProduttoriVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack shared with Libreria.InfoPage; Page1 creates it and pushes the list
        /// control.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        private Model.Produttori itemcorrente;
        public Model.Produttori ItemCorrente { get { return itemcorrente; } set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }

        private DataAccess.ProduttoriProvider provider;

        public bool NuovoItem = false;

        public ObservableCollection<Model.Produttori> ListaProduttori { get; set; }

        //Lista per la gestione del filtro degli accorpabili
        public ICollectionView ListaProduttoriAccorpabiliView;

        private string filtroproduttoriaccorpabili = null;
        /// <summary>
        /// Assigning Filter again on each change makes the view re-evaluate every row with the new
        /// text.
        /// </summary>
        public string FiltroProduttoriAccorpabili { get { return filtroproduttoriaccorpabili; } set { filtroproduttoriaccorpabili = value; ListaProduttoriAccorpabiliView.Filter = ListaProduttoriAccorpabiliViewFiltro; OnPropertyChanged("FiltroProduttoriAccorpabili"); } }

        private bool ListaProduttoriAccorpabiliViewFiltro(object item)
        {
            Model.Produttori p = (Model.Produttori)item;
            if (p == null)
                return false;

            if (!string.IsNullOrEmpty(FiltroProduttoriAccorpabili))
            {
                // Case-insensitive substring match on Descrizione only; for example, the filter
                // "ros" keeps a producer described as "Rossi".
                if (!p.Descrizione.ToUpper().Contains(FiltroProduttoriAccorpabili.ToUpper()))
                    return false;
            }

            return true;
        }

        private ObservableCollection<Model.ProduttoriAccorpabili> listaproduttoriaccorpabili;
        public ObservableCollection<Model.ProduttoriAccorpabili> ListaProduttoriAccorpabili
        {
            get { return listaproduttoriaccorpabili; }
            set
            {
                listaproduttoriaccorpabili = value;
                OnPropertyChanged("ListaProduttoriAccorpabili");
            }
        }

        public ICollectionView ListaProduttoriView;

        private string filtroschedacontabile = null;
        /// <summary>
        /// Fetches the default view again because ListaProduttori may have been replaced after a
        /// reload.
        /// </summary>
        public string FiltroProduttori { get { return filtroschedacontabile; } set { filtroschedacontabile = value; ListaProduttoriView = CollectionViewSource.GetDefaultView(ListaProduttori); ListaProduttoriView.Filter = ListaProduttoriViewFiltro; OnPropertyChanged("FiltroProduttori"); } }

        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClifor { get; set; }

        private bool ListaProduttoriViewFiltro(object item)
        {
            Model.Produttori p = (Model.Produttori)item;

            if (p == null)
                return false;

            if (!string.IsNullOrEmpty(FiltroProduttori))
                if (!p.Descrizione.ToUpper().Contains(FiltroProduttori.ToUpper()))
                    return false;
            return true;
        }

        public ProduttoriVVM(DataAccess.ProduttoriProvider provider)
        {
            this.provider = provider;
            ListaProduttori = this.provider.GetProduttori();
            ListaClifor = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaProduttoriView = CollectionViewSource.GetDefaultView(ListaProduttori);
        }

        private bool AbilitaAggiornaCommand()
        {
            var item = ItemCorrente;

            // IsValid is updated by the model's IDataErrorInfo indexer whenever bindings validate
            // a field.
            return item.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            return ControlloCommand();
        }

        private bool ControlloCommand()
        {
            var item = ItemCorrente;

            // Id 0 marks an item that has not yet been saved, so deletion is only enabled for
            // records that already exist.
            if (item.Id == 0)
                return false;
            else
                return true;
        }

        private void AggiornaStato()
        {
            OnPropertyChanged("ListaProduttori");
        }

        public void Aggiungi()
        {
            ItemCorrente = new Model.Produttori();
            NuovoItem = true;

            VediPageGestione();

            //Modulo colori semplificata attivo?
            if (Libreria.InfoGlobali.ModuloUtente == (byte)Libreria.TipoModulo.ModuloSemlicficato &&
                Libreria.Varie.controlloattivazionemodulo((byte)Libreria.Abilitazione.GestioneColori, DateTime.Today) != false)
            {
                //Prefisso EAN13 per articoli a taglia/colore
                ItemCorrente.PrefissoBarCodeTaglieColori = (byte)Libreria.Varie.GetNumerazione("TCPRODUT");
            }
        }

        public void Modifica(Model.Produttori item)
        {
            // This new instance is overwritten straight away by the item that was passed in.
            ItemCorrente = new Model.Produttori();

            ItemCorrente = item;
            NuovoItem = false;

            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Reloading replaces the collection, so the view is rebuilt below and the old filter
            // reattached to keep the search text applied.
            ListaProduttori = provider.GetProduttori();

            Libreria.InfoPage.EsciPage(ListaUC);

            // These commands are created by VediPageGestione, so this method assumes the edit view
            // was opened first.
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();

            AggiornaStato();

            ListaProduttoriView = CollectionViewSource.GetDefaultView(ListaProduttori);
            ListaProduttoriView.Filter = ListaProduttoriViewFiltro;
        }
        
        public void Aggiorna ()
        {
            // The duplicate check applies only to new items and uses an exact, case-sensitive
            // comparison on Codice within the loaded list.
            if(NuovoItem && ListaProduttori.Where(z => z.Codice == ItemCorrente.Codice).Count()>0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            // The edit view stays open when the provider reports a failure.
            if(provider.Aggiorna(ItemCorrente, NuovoItem)==true)
                EsciPageGestione();
        }

        public void Cancella()
        {
            // No is the default button, so pressing Enter cancels the deletion.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (provider.Cancella(ItemCorrente) == true)
                EsciPageGestione();
        }

        public void Accorpa()
        {
            ListaProduttoriAccorpabili = new ObservableCollection<Model.ProduttoriAccorpabili>();

            // The current producer is left out so that it cannot be merged into itself.
            foreach (var item in ListaProduttori.Where(x => x.Id != ItemCorrente.Id))
            {
                ListaProduttoriAccorpabili.Add(new Model.ProduttoriAccorpabili(item));
            }

            ListaProduttoriAccorpabiliView = CollectionViewSource.GetDefaultView(ListaProduttoriAccorpabili);

            // Copies the main list's search text into the merge list. Setting it also attaches the
            // filter to the new view.
            FiltroProduttoriAccorpabili = FiltroProduttori;

            WPFProduttoriAccorpa wPFProduttoriAccorpa = new WPFProduttoriAccorpa(this);
            wPFProduttoriAccorpa.ShowDialog();

            // Annulla in the merge window clears all selections, so the count is zero and nothing
            // is merged.
            if (ListaProduttoriAccorpabili.Count(x => x.Selezionato == true) == 0)
                return;

            if (MessageBox.Show("Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;

            Mouse.OverrideCursor = Cursors.Wait;

            foreach (var ab in ListaProduttoriAccorpabili.Where(x => x.Selezionato == true))
                provider.Accorpa(ab.Id, ItemCorrente.Id); 

            Mouse.OverrideCursor = Cursors.Arrow;

            MessageBox.Show("Operazione Completata");
        }

        public void VediPageGestione()
        {
            // Commands are created before the view takes the model, so its buttons bind them.
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
            // Creating fresh commands on each entry pairs with their disposal in EsciPageGestione.
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());

            //Apro finestra di gestione
            Libreria.InfoPage.VediPage<UCProduttoriGestione>(ListaUC, this);
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
