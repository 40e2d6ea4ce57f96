/*
 * Drives the Deposito list and edit screens and the merge dialog. The constructor loads the lists
 * from DepositoProvider, sets up the save and delete commands, and reads module activation to set
 * Htl and the visibility of the UTF and SIAN sections. Aggiungi or Modifica set ItemCorrente and
 * NuovoItem and then push the edit page. Aggiorna, Cancella and Accorpa send the change to the
 * provider. EsciPageGestione reloads ListaDeposito, pops the page, and reapplies the description
 * filter to the new collection. ListaUC has to be assigned from outside before any page change.
 */
using Controlli;
using Controlli.Command;
using Deposito.DataAccess;
using Deposito.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;

namespace Deposito.VVModel
{
    #region IPageViewModel
    public class DepositoVVM : INotifyPropertyChanged
    {
        #region Eventi
        /// <summary>
        /// Navigation stack of shown controls, assigned by Page1; VediPageGestione pushes onto it
        /// and EsciPageGestione pops from it through InfoPage.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        #endregion

        #region Proprietà
        public Model.Deposito ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        public bool Htl
        {
            get { return htl; }
            set
            {
                htl = value;
                OnPropertyChanged("Htl");
            }
        }

        /// <summary>
        /// Main list shown on the list screen; it is replaced by a fresh load each time the edit
        /// page is left.
        /// </summary>
        public ObservableCollection<Model.Deposito> ListaDeposito { get; private set; }

        /// <summary>
        /// Separate copy loaded every time the edit page opens, so it is a different set of objects
        /// from ListaDeposito.
        /// </summary>
        public ObservableCollection<Model.Deposito> ListaDepositi { get; private set; }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; private set; }
        public ObservableCollection<Tabelle> ListaTemperature { get; set; }

        public Visibility swUtf
        {
            get { return swutf; }
            set
            {
                swutf = value;
                OnPropertyChanged("swUtf");
            }
        }


        public Visibility swSian
        {
            get { return swsian; }
            set
            {
                swsian = value;
                OnPropertyChanged("swSian");
            }

        }

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        /// <summary>
        /// Default view of ListaDeposito; it must be fetched again whenever ListaDeposito is
        /// replaced, because each collection has its own default view.
        /// </summary>
        public ICollectionView ListaDepositiView;

        public string FiltroDepositi
        {
            get { return filtrodepositi; }

            set
            {

                filtrodepositi = value;

                // The view is fetched again for the current collection before the filter is set,
                // so the filter applies to whatever list is loaded now.
                ListaDepositiView = CollectionViewSource.GetDefaultView(ListaDeposito);
                ListaDepositiView.Filter = ListaDepositiViewFiltro;
                OnPropertyChanged("FiltroDepositi");
            }
        }

        /// <summary>
        /// Keeps a row when the filter is null or empty, or when its Descrizione contains the
        /// filter text ignoring case; for example "mag" keeps "Magazzino Centrale" because
        /// "MAGAZZINO CENTRALE" contains "MAG".
        /// </summary>
        private bool ListaDepositiViewFiltro(object item)
        {
            var e = (Model.Deposito)item;

            if (e == null)
                return false;

            if (!String.IsNullOrEmpty(FiltroDepositi))
                if (!e.Descrizione.ToUpper().Contains(FiltroDepositi.ToUpper()))
                    return false;

            return true;
        }

        public ObservableCollection<DepositiAccorpabili> ListaDepositiAccorpabili
        {
            get { return listadepositiaccorpabili; }
            set
            {
                listadepositiaccorpabili = value;
                OnPropertyChanged("ListaDepositiAccorpabili");
            }
        }
        #endregion

        /// <summary>
        /// True while the edit page holds an item built by Aggiungi; it selects insert rather than
        /// update in Aggiorna and turns on the duplicate-code check.
        /// </summary>
        public bool NuovoItem = false;

        private Model.Deposito itemcorrente;
        private bool htl;
        private string filtrodepositi = null;
        private DepositoProvider provider;

        private Visibility swutf;
        private Visibility swsian;

        private ObservableCollection<Tabelle> listacolori;

        private ObservableCollection<DepositiAccorpabili> listadepositiaccorpabili;

        #region Costruttori
        public DepositoVVM(DepositoProvider provider)
        {
            this.provider = provider;

            ListaDeposito = this.provider.GetDeposito();
            ListaAttivita = this.provider.GetAttivita();
            ListaColori = this.provider.GetCaricaColoriZENRELOR();
            ListaTemperature = new ObservableCollection<Tabelle>();
            // The "Tutti" entry has a null code, so choosing it leaves RilevazioneTemperatura
            // null.
            ListaTemperature.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaTemperature.Add(new Tabelle { Codice = "G", Descrizione = "Giornaliera" });
            ListaTemperature.Add(new Tabelle { Codice = "O", Descrizione = "Orario" });

            // The can-execute checks read ItemCorrente, so the commands rely on Aggiungi or
            // Modifica having set it first.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

            Htl = false;
            // Htl needs the Master user level and an activation check that is not false; unlike
            // swUtf and swSian, debug mode does not turn it on.
            if (InfoGlobali.ModuloUtente == (int)InfoGlobali.Autorizzazione.Master && Varie.controlloattivazionemodulo((int)Enumeratore.TipoModulo.HTL, DateTime.Today) != false)
                Htl = true;

            // Both sections start hidden; each becomes visible in debug mode, or for a Master user
            // whose matching module check returns true for today.
            swUtf = Visibility.Hidden;
            swSian = Visibility.Hidden;

            if (InfoGlobali.ModalitaDebug || (InfoGlobali.ModuloUtente == (int)InfoGlobali.Autorizzazione.Master && Varie.controlloattivazionemodulo((int)Enumeratore.TipoModulo.UtfZENRELOR, DateTime.Today) == true))
                swUtf = Visibility.Visible;

            if (InfoGlobali.ModalitaDebug || (InfoGlobali.ModuloUtente == (int)InfoGlobali.Autorizzazione.Master && Varie.controlloattivazionemodulo((int)Enumeratore.TipoModulo.DepositoSian, DateTime.Today) == true))
                swSian = Visibility.Visible;

            // The view starts with no filter, which is only set once FiltroDepositi is assigned or
            // the edit page is left.
            ListaDepositiView = CollectionViewSource.GetDefaultView(ListaDeposito);
        }
        #endregion

        #region Metodi
        #region Attivazione e Disattivazione Click
        private bool AbilitaAggiornaCommand()
        {
            // IsValid is recomputed each time the Deposito indexer validates a field, so the save
            // button follows the required-field state.
            return ItemCorrente.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            else
                return false;
        }
        #endregion

        private bool ControlloCommand()
        {
            // A record with Id 0 has not been stored, so there is nothing to delete yet.
            if (ItemCorrente.Id == 0)
                return false;

            return true;
        }

        private void AggiornaStato()
        {
            OnPropertyChanged("ListaDeposito");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // The event is raised only when it has subscribers, which avoids a null call before
            // any binding is attached.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Gestione Click
        public void Aggiungi()
        {
            ItemCorrente = new Model.Deposito();
            // First throws InvalidOperationException when no activity with a non-zero Id exists,
            // so at least one such activity must be loaded.
            ItemCorrente.IdAziendeAttivita = ListaAttivita.First(x => x.Id != 0).Id;
            NuovoItem = true;

            VediPageGestione();
        }

        public void Modifica(Model.Deposito item)
        {
            ItemCorrente = new Model.Deposito();

            // ItemCorrente becomes the list's own instance, not a copy, so edits show up in
            // ListaDeposito before they are saved; the reload on leaving the page replaces them
            // with stored values.
            ItemCorrente = item;
            NuovoItem = false;

            VediPageGestione();
        }

        public void Accorpa()
        {
            ListaDepositiAccorpabili = new ObservableCollection<DepositiAccorpabili>();

            // Every record except the current one is offered, compared by Id, and each is wrapped
            // unselected.
            foreach (var ag in ListaDeposito.Where(x => x.Id != ItemCorrente.Id))
            {
                ListaDepositiAccorpabili.Add(new DepositiAccorpabili(ag));
            }

            var wnd = new WPFDepositoAccorpa(this);
            // The dialog is modal, so the selection checks below run only after it closes; Annulla
            // clears all selections, which makes the count 0.
            wnd.ShowDialog();

            if (ListaDepositiAccorpabili.Count(x => x.Selezionato) == 0)
                return;

            if (System.Windows.MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;

            Mouse.OverrideCursor = Cursors.Wait;

            // Each selected record goes to the provider with its own Id first and the current
            // record's Id second, one call per record.
            foreach (DepositiAccorpabili cc in ListaDepositiAccorpabili.Where(x => x.Selezionato))
                this.provider.Accorpa(cc.Id, ItemCorrente.Id);

            Mouse.OverrideCursor = Cursors.Arrow;

            MessageBox.Show("Operazione Completata");

        }

        public void EsciPageGestione()
        {
            // The list is reloaded before the page is popped; the view and filter are then set
            // again on the new collection so the typed filter stays in effect.
            ListaDeposito = this.provider.GetDeposito();
            InfoPage.EsciPage(ListaUC);

            ListaDepositiView = CollectionViewSource.GetDefaultView(ListaDeposito);
            ListaDepositiView.Filter = ListaDepositiViewFiltro;
        }

        public void VediPageGestione()
        {
            ListaDepositi = this.provider.GetDeposito();
            InfoPage.VediPage<UCDepositoGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // Applied only to new items, as an exact, case-sensitive match against the loaded
            // list; for example, with "D01" present, a new "D01" is refused but "d01" passes this
            // check.
            if (NuovoItem && ListaDeposito.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
            {
                System.Windows.MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            else if (this.provider.Aggiorna(ItemCorrente, NuovoItem))
            {
                EsciPageGestione();
                AggiornaStato();
            }
        }

        public void Cancella()
        {
            // The default button is No, and only an explicit Yes reaches the provider.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            else if (this.provider.Cancella(ItemCorrente))
            {
                EsciPageGestione();
                AggiornaStato();
            }
        }
        #endregion


        #region Eventi



        public event PropertyChangedEventHandler PropertyChanged;
        #endregion
    }
    #endregion
}
