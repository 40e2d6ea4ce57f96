/*
 * View model shared by the list and the editing control. It holds the loaded zones, a filtered
 * default view over them and the zone being edited. Aggiungi or Modifica set ItemCorrente and
 * NuovoItem and push the editing control onto ListaUC; saving, deleting or leaving then call
 * EsciPageGestione, which reloads the list and returns to the previous control. Save and delete go
 * through the provider and are enabled by the validation state of ItemCorrente and by NuovoItem.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using Zone.Model;
using System.Windows;
using Zone.DataAccess;
using System.Windows.Data;
using Controlli.Command;

namespace Zone.VVModel
{
    public class ZoneVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Must be assigned by the caller before any navigation, since VediPage and EsciPage work
        /// on this stack.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private Zone.Model.Zone itemcorrente;
        private ZoneProvider provider;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public ICollectionView ListaZoneView;
        public event PropertyChangedEventHandler PropertyChanged;

        public Model.Zone ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// True while the form shows an unsaved new zone; it disables deletion and turns on the
        /// duplicate-code check.
        /// </summary>
        public bool NuovoItem = false;
        public ObservableCollection<Model.Zone> ListaZone { get; private set; }

        private string filtrozone = null;
        public string FiltroZone
        {
            get { return filtrozone; }
            set
            {
                filtrozone = value;
                // The filter is set again on every change, and assigning Filter makes the view
                // re-check every item against the new text.
                ListaZoneView = CollectionViewSource.GetDefaultView(ListaZone);
                ListaZoneView.Filter = new Predicate<object>(ListaZoneViewFiltro);
                OnPropertyChanged("FiltroZone");
            }
        }

        /// <summary>
        /// Case-insensitive substring match on Descrizione: with FiltroZone "nor", a zone described
        /// "Nord" passes; a null or empty filter lets every zone pass.
        /// </summary>
        private bool ListaZoneViewFiltro(object item)
        {
            Model.Zone z = item as Model.Zone;
            if (z == null)
            { return false; }
            bool isOk = true;
            if (!String.IsNullOrEmpty(FiltroZone))
                if (!z.Descrizione.ToUpper().Contains(FiltroZone.ToUpper())) isOk = false;
            return isOk;
        }

        public ZoneVVM(ZoneProvider provider)
        {
            this.provider = provider;
            ListaZone = this.provider.GetZone();
            this.AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            this.CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
            ListaZoneView = CollectionViewSource.GetDefaultView(ListaZone);
        }

        private bool AbilitaAggiornaCommand()
        {
            // Relies on IsValid as last set by the Zone indexer during binding validation.
            if (ItemCorrente.IsValid) { return true; }
            else return false;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) { return true; }
            else { return false; }
        }

        private bool ControlloCommand()
        {
            if (NuovoItem)
            { return false; }
            else { return true; }
        }
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaZone");
        }

        protected void OnPropertyChanged(string propertyName)
        {

            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region metodi
        public void Aggiungi()
        {
            this.ItemCorrente = new Model.Zone();
            NuovoItem = true;
            VediPageGestione();
        }
        public void Modifica(Model.Zone item)
        {
            // ItemCorrente ends up as the list's own instance, so form edits show in the list at
            // once until EsciPageGestione reloads the stored values.
            this.ItemCorrente = new Model.Zone();
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }
        public void EsciPageGestione()
        {
            // GetZone refills the provider's single collection, so ListaZone keeps the same
            // instance and bound controls see the new rows.
            ListaZone = provider.GetZone();
            Libreria.InfoPage.EsciPage(ListaUC);
            AggiornaStato();
            ListaZoneView = CollectionViewSource.GetDefaultView(ListaZone);
            ListaZoneView.Filter = new Predicate<object>(ListaZoneViewFiltro);
        }
        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCZoneGestione>(ListaUC, this);
        }
        public void Aggiorna()
        {
            // Runs only for new zones and only against the loaded list: adding code "N1" while a
            // loaded zone already has "N1" shows the warning and saves nothing.
            if (NuovoItem && ListaZone.Where(z => z.Codice == this.ItemCorrente.Codice).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            // If the save fails, the editing form stays open with the entered data.
            if (!provider.Aggiorna(ItemCorrente, this.NuovoItem)) return;
            this.EsciPageGestione();
            return;
        }
        public void Cancella()
        {
            // The dialog defaults to No, and answering No leaves the form open with nothing
            // deleted.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.Cancella(this.ItemCorrente)) return;
            EsciPageGestione();
            return;
        }
        #endregion
    }
}
