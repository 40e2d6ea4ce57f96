/*
 * Coordinates the list and edit pages for CAAF records. The constructor loads the list from the
 * provider; Aggiungi or Modifica set ItemCorrente and the NuovoItem flag, then show the edit page
 * on the ListaUC stack. Aggiorna or Cancella write through the provider and, on success, leave the
 * edit page and reload the list. ListaUC must be assigned by the host before any page is shown, as
 * Page1 does.
 */
using Caaf.DataAccess;
using Caaf.Model;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace Caaf.VVModel
{
    public class CaafVVM : INotifyPropertyChanged
    {
        #region Command
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        #endregion


        /// <summary>
        /// Stack of shown user controls, with the list control at the bottom; it is assigned from
        /// outside.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private Caaf.Model.Caaf itemcorrente;
        public Caaf.Model.Caaf ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        private Caaf.DataAccess.CaafProvider provider;

        public ObservableCollection<Caaf.Model.Caaf> ListaCaaf { get; private set; }
        public ObservableCollection<Tabelle> ListaSesso { get; set; }

        //VARIABILE DI STATO
        public bool NuovoItem = false;
        public CaafVVM(Caaf.DataAccess.CaafProvider provider)
        {
            this.provider = provider;
            ListaCaaf = this.provider.GetCaaf();

            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            // Both checks read ItemCorrente and its Anagrafica, so these expect a current item to
            // be set when they are evaluated.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }


        #region COMANDI
        private bool AbilitaAggiornaCommand()
        {
            // Save is enabled only when both the CAAF record and its registry record report valid.
            if (ItemCorrente.IsValid && ItemCorrente.Anagrafica.IsValid) return true;
            else return false;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            else
                return false;
        }
        private bool ControlloCommand()
        {
            // Id 0 marks a record not yet stored, so delete stays disabled until it has been
            // saved.
            if (ItemCorrente.Id == 0)
                return false;
            else
                return true;
        }

        #endregion

        private void AggiornaStato()
        {
            // ListaCaaf has no notifying setter, so bridator change is raised here after it is
            // reassigned.
            OnPropertyChanged("ListaCaaf");
        }

        #region Gestione Interfaccia
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public event PropertyChangedEventHandler PropertyChanged;
        public void Aggiungi()
        {
            // An empty registry record is attached because the edit page binds its registry
            // control to ItemCorrente.Anagrafica when it is built.
            ItemCorrente = new Caaf.Model.Caaf();
            ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            NuovoItem = true;
            VediPageGestione();
        }
        public void Modifica(Caaf.Model.Caaf item)
        {
            // No copy is made: edits go straight to the passed item, and leaving the edit page
            // reloads the list from the database.
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // GetCaaf clears and refills the provider's single collection, so this gets the same
            // instance back with fresh rows.
            ListaCaaf = provider.GetCaaf();
            InfoPage.EsciPage(ListaUC);
            AggiornaStato();
        }

        public void VediPageGestione()
        {
            // NuovoItem and ItemCorrente must already be set, since the edit page reads them.
            InfoPage.VediPage<UCCaafGestione>(ListaUC, this);

            if (NuovoItem == false)
            {
                UCCaafGestione ucGestione = (UCCaafGestione)ListaUC.Peek();
            }

        }
        public void Aggiorna()
        {
            // On a failed save, the edit page stays open with the entered data.
            if (!provider.Aggiorna(this.ItemCorrente, NuovoItem)) return;

            EsciPageGestione();
        }
        public void Cancella()
        {
            // No is the default button; only an explicit Yes goes on to delete.
            MessageBoxResult confermacan = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (confermacan == MessageBoxResult.No) return;

            if (!provider.Cancella(this.ItemCorrente)) return;

            EsciPageGestione();
        }
        #endregion
    }
}
