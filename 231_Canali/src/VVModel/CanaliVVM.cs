/*
 * View model shared by the channel list, the edit form and the merge dialog. It loads channels
 * from CanaliProvider into ListaCanali with a filterable view, keeps the channel being edited in
 * CanaleCorrente, and exposes commands to create, save, delete and close. Save is enabled only
 * when a description exists, and delete only for a saved channel (Id not 0). Controls are switched
 * through the ListaUC stack via InfoPage, and saving or deleting steps back with Esci. Accorpa
 * copies the other channels, lets the user tick them in a dialog, and merges each ticked one into
 * the current channel.
 */
namespace Canali.VVModel
{
    using Canali.DataAccess;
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

    public class CanaliVVM : ZENRELORModel
    {
        /// <summary>
        /// The hosting page assigns ListaUC before any navigation; VediPageCanaliVisualizza and
        /// Esci hand it to InfoPage.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// CaricaCanali sets this view, and the DescrizCanaliFiltro setter writes to it, so the
        /// filter text needs the list to be loaded first.
        /// </summary>
        public ICollectionView ListaCanaliView;
        CanaliProvider provider;

        public Controlli.Command.DelegateCommand ChiudiCommand { get; private set; }
        public Controlli.Command.DelegateCommand EsciCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoCanaliCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaCanaliCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCanaliCommand { get; private set; }

        string descrizcanalifiltro;
        public string DescrizCanaliFiltro
        {
            get { return descrizcanalifiltro; }
            set
            {
                descrizcanalifiltro = value;
                // Assigning Filter makes the view check every item again against the new text.
                ListaCanaliView.Filter = ListaCanaliFiltroDati;
                OnPropertyChanged("DescrizCanaliFiltro");
            }
        }

        Canali.Model.Canali canalecorrente;
        public Canali.Model.Canali CanaleCorrente
        {
            get
            {
                return canalecorrente;
            }
            set
            {
                canalecorrente = value;
                OnPropertyChanged("CanaleCorrente");
            }
        }
        ObservableCollection<Canali.Model.Canali> listacanali;
        public ObservableCollection<Canali.Model.Canali> ListaCanali
        {
            get
            {
                return listacanali;
            }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }
        public ObservableCollection<Tabelle> ListaTipoCanali { get; set; }

        ObservableCollection<Canali.Model.Canali> listaaccorpabili;
        public ObservableCollection<Canali.Model.Canali> ListaAccorpabili
        {
            get
            {
                return listaaccorpabili;
            }
            set
            {
                listaaccorpabili = value;
                OnPropertyChanged("ListaAccorpabili");
            }
        }
        public CanaliVVM(CanaliProvider provider)
        {
            this.provider = provider;
            EsciCommand = new Controlli.Command.DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new Controlli.Command.DelegateCommand(o => Chiudi(), o => true);
            NuovoCanaliCommand = new Controlli.Command.DelegateCommand(o => NuovoCanali(), o => true);
            AggiornaCanaliCommand = new Controlli.Command.DelegateCommand(o => AggiornaCanali(), o => CanAggiornaCanali());
            CancellaCanaliCommand = new Controlli.Command.DelegateCommand(o => CancellaCanali(), o => CanCancellaCanali());

            // These codes match the ones TipoConverter maps and the edit form tests; "C" is the
            // model default and the only type that shows Sigla.
            ListaTipoCanali = new ObservableCollection<Tabelle>();
            ListaTipoCanali.Add(new Tabelle() { Codice = "C", Descrizione = "Canale" });
            ListaTipoCanali.Add(new Tabelle() { Codice = "M", Descrizione = "Mercato" });
            ListaTipoCanali.Add(new Tabelle() { Codice = "R", Descrizione = "Ristorante" });
        }

        public void CaricaCanali()
        {
            ListaCanali = provider.GetCaricaCanali();
            // GetDefaultView returns the view WPF shares for this collection instance, so the
            // filter applies to the same view that bindings on ListaCanali display.
            ListaCanaliView = CollectionViewSource.GetDefaultView(ListaCanali);
        }

        bool ListaCanaliFiltroDati(object item)
        {
            Canali.Model.Canali parola = (Canali.Model.Canali)item;
            // A null filter hides every item; otherwise the text is matched as a substring with
            // case ignored, for example "mer" keeps "Mercato Nord".
            if ((parola == null) || (DescrizCanaliFiltro == null)) return false;
            return (parola.Descrizione.ToUpper().Contains(DescrizCanaliFiltro.ToUpper()));
        }

        public void NuovoCanali()
        {
            // A fresh record has Id 0 and Tipo "C", so the delete command stays disabled until the
            // record is saved.
            CanaleCorrente = new Canali.Model.Canali();
            VediPageCanaliVisualizza();
        }

        public void VediPageCanaliVisualizza()
        {
            InfoPage.VediPage<UCCanali>(ListaUC, this);
        }

        bool CanAggiornaCanali()
        {
            if (CanaleCorrente == null) return false;
            return !string.IsNullOrEmpty(CanaleCorrente.Descrizione);
        }

        public void AggiornaCanali()
        {
            provider.AggiornaCanali(CanaleCorrente);
            Esci();
        }

        bool CanCancellaCanali()
        {
            if (CanaleCorrente == null) return false;
            return (CanaleCorrente.Id != 0);
        }

        void CancellaCanali()
        {
            // No is the default button, so pressing Enter cancels the deletion.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaCanali(CanaleCorrente);
            Esci();

        }

        void Chiudi()
        {
            // Passes the page name "Canali" to InfoGlobali.ChiudiPagina, whereas Esci works only
            // on this page's ListaUC stack.
            InfoGlobali.ChiudiPagina("Canali");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void Accorpa()
        {
            // The dialog works on copies made with GestioneDB.CopiaProprieta, so ticking entries
            // sets Selezionato on the copies and leaves ListaCanali unchanged. The current channel
            // is left out so it cannot be offered as a merge into itself.
            ListaAccorpabili = new ObservableCollection<Canali.Model.Canali>();
            foreach (var item in ListaCanali.Where(x => x.Id != CanaleCorrente.Id))
            {
                var accorpabile = new Canali.Model.Canali();
                GestioneDB.CopiaProprieta(item, accorpabile);
                ListaAccorpabili.Add(accorpabile);
            }

            var wpfAccorpa = new WPFAccorpa(this);
            // ShowDialog blocks until the dialog closes; Annulla clears every tick, so the count
            // below then finds none and the method returns.
            wpfAccorpa.ShowDialog();

            if (ListaAccorpabili.Count(x => x.Selezionato) == 0) return;
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;
            // The wait cursor stays on through the merges and the reload.
            Mouse.OverrideCursor = Cursors.Wait;
            // Each ticked entry is merged in bridator own database context and save, so a failure part
            // way leaves the earlier merges already done.
            foreach (var item in ListaAccorpabili.Where(x => x.Selezionato))
                provider.Accorpa(item.Id, CanaleCorrente.Id);
            // The list is replaced here but bridator view is not taken again, so the filter text no
            // longer applies to the new list.
            ListaCanali = provider.GetCaricaCanali();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");
        }
    }
}
