/*
 * View model shared by the list and editing screens. It loads characteristics from
 * CaratteristicheRisorseProvider, filters them by description and keeps the item being edited in
 * CaratteristicheRisorseCorrente. Navigation goes through the ListaUC stack, which Page1 fills
 * before any command runs. New and double-click open the editing screen through InfoPage.VediPage,
 * and save and delete call the provider and then Esci.
 */
using CaratteristicheRisorse.DataAccess;
using CaratteristicheRisorse.Model;
using Controlli.Command;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace CaratteristicheRisorse.VVModel
{
    public class CaratteristicheRisorseVVM : ZENRELORModel
    {
        #region Dichiarazioni
        /// <summary>
        /// Stack of screens shared with Page1 and the user controls; its top is the screen shown.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private string descrizcaratteristicherisorsefiltro;
        private Caratteristicherisorse caratteristicherisorsecorrente;
        private ObservableCollection<Caratteristicherisorse> listacaratteriticherisorse;
        /// <summary>
        /// Default collection view over the current list. It is null until
        /// CaricaCaratteristicheRisorse runs.
        /// </summary>
        public ICollectionView ListaCaratteristicheRisorseView;
        private CaratteristicheRisorseProvider provider;
        #endregion

        #region Commands

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoCaratteristicheRisorseCommand { get; private set; }
        public DelegateCommand AggiornaCaratteristicheRisorseCommand { get; private set; }
        public DelegateCommand CancellaCaratteristicheRisorseCommand { get; private set; }
        #endregion

        #region Binding
        public string DescrizCaratteristicheRisorseFiltro
        {
            get
            {
                return descrizcaratteristicherisorsefiltro;
            }
            // Each set attaches the filter again, so the view re-evaluates with the new text. It
            // relies on ListaCaratteristicheRisorseView already existing.
            set
            {
                descrizcaratteristicherisorsefiltro = value;
                ListaCaratteristicheRisorseView.Filter = ListaCaratteristicheRisorseFiltroDati;
                this.OnPropertyChanged("DescrizCaratteristicheRisorseFiltro");
            }
        }
        public Caratteristicherisorse CaratteristicheRisorseCorrente
        {
            get
            {
                return caratteristicherisorsecorrente;
            }
            set
            {
                caratteristicherisorsecorrente = value;
                OnPropertyChanged("CaratteristicheRisorseCorrente");
            }
        }
        public ObservableCollection<Caratteristicherisorse> ListaCaratteristicheRisorse
        {
            get
            {
                return listacaratteriticherisorse;
            }
            set
            {
                listacaratteriticherisorse = value;
                OnPropertyChanged("ListaCaratteristicheRisorse");
            }
        }

        #endregion Binding
        #region Costruttore
        public CaratteristicheRisorseVVM(CaratteristicheRisorseProvider provider)
        {
            this.provider = provider;
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            NuovoCaratteristicheRisorseCommand = new DelegateCommand(o => NuovoCaratteristicheRisorse(), o => true);
            // Save is enabled only when CanAggiornaCaratteristicheRisorse allows it, and delete
            // only when CanCancellaCaratteristicheRisorse does.
            AggiornaCaratteristicheRisorseCommand = new DelegateCommand(o => AggiornaCaratteristicheRisorse(), o => CanAggiornaCaratteristicheRisorse());
            CancellaCaratteristicheRisorseCommand = new DelegateCommand(o => CancellaCaratteristicheRisorse(), o => CanCancellaCaratteristicheRisorse());
        }
        #endregion

        #region Gestione Dati
        /// <summary>
        /// Replaces both the list and its view on each call. A filter takes effect on the new view
        /// only once DescrizCaratteristicheRisorseFiltro is set again.
        /// </summary>
        public void CaricaCaratteristicheRisorse()
        {
            ListaCaratteristicheRisorse = provider.GetCaricaCaratteristicheRisorse();
            ListaCaratteristicheRisorseView = CollectionViewSource.GetDefaultView(ListaCaratteristicheRisorse);
        }
        
        /// <summary>
        /// Matches ignoring case by upper-casing both sides. For example, filter "ram" keeps "RAM
        /// 16GB". A null item or a null filter text hides the item.
        /// </summary>
        private bool ListaCaratteristicheRisorseFiltroDati(object item)
        {
            Caratteristicherisorse caratteristicherisorse = (Caratteristicherisorse)item;
            if (caratteristicherisorse == null || DescrizCaratteristicheRisorseFiltro == null) return false;
            return caratteristicherisorse.Descrizione.ToUpper().Contains(DescrizCaratteristicheRisorseFiltro.ToUpper());
        }
        #endregion

        #region Gestione Finestra
        /// <summary>
        /// Starts an insert with a blank object whose Id is 0, so the provider will add a new row
        /// on save.
        /// </summary>
        public void NuovoCaratteristicheRisorse()
        {
            this.CaratteristicheRisorseCorrente = new Caratteristicherisorse();
            VediPageRisorseVisualizza();
        }

        /// <summary>
        /// Passes the shared stack and this view model to InfoPage.VediPage for the editing screen.
        /// </summary>
        public void VediPageRisorseVisualizza()
        {
            InfoPage.VediPage<UCCaratteristicheRisorse>(ListaUC, this);
        }
        #endregion

        #region Gestione Registrazione
        /// <summary>
        /// A description that is null or empty blocks saving.
        /// </summary>
        private bool CanAggiornaCaratteristicheRisorse()
        {
            if (CaratteristicheRisorseCorrente == null) return false;
            return (!string.IsNullOrEmpty(CaratteristicheRisorseCorrente.Descrizione));
        }

        /// <summary>
        /// Returns to the previous screen after saving; the list reloads when it is loaded again.
        /// </summary>
        public void AggiornaCaratteristicheRisorse()
        {
            provider.AggiornaCaratteristicheRisorse(CaratteristicheRisorseCorrente);
            Esci();
        }
        #endregion

        #region Gestione Cancellazione
        /// <summary>
        /// Id 0 means the item has not been saved, so there is nothing to delete.
        /// </summary>
        private bool CanCancellaCaratteristicheRisorse()
        {
            if (CaratteristicheRisorseCorrente == null) return false;
            return CaratteristicheRisorseCorrente.Id != 0;
        }

        private void CancellaCaratteristicheRisorse()
        {
            // The dialog's default answer is No, and choosing No stops before anything is deleted.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaCaratteristicheRisorse(CaratteristicheRisorseCorrente);
            Esci();
        }
        #endregion

        #region Gestione Chiusura
        private void Chiudi()
        {
            // Closes the page registered under the name "CaratteristicheRisorse" rather than
            // stepping back through the stack.
            InfoGlobali.ChiudiPagina("CaratteristicheRisorse");
        }

        /// <summary>
        /// Hands the shared stack to InfoPage.EsciPage; it is used after both save and delete.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion
    }
}
