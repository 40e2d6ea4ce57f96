/*
 * View model for the whole page. It holds the element list, a filtered view over it, the item
 * being edited and a stack of user controls used for navigation. Aggiungi and Modifica set
 * ItemCorrente and NuovoItem, then show the management control. Aggiorna and Cancella go through
 * the provider and, when it succeeds, leave the form and raise a list change. Accorpa builds
 * unticked copies of the other elements and shows them in a modal dialog. It checks that the
 * ticked ones match the current element, then merges each one into it through the provider. The
 * three commands' enable checks read ItemCorrente directly, so it must be set before they are
 * evaluated.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Data;

using Libreria;
using Controlli.Command;

using ElementiRetributivi.DataAccess;
using ElementiRetributivi.Model;

namespace ElementiRetributivi.VVModel
{
    public class ElementiRetributiviVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;

        public DelegateCommand AccorpaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        private ElementiRetributivi.Model.ElementiRetributivi itemcorrente;
        public ElementiRetributivi.Model.ElementiRetributivi ItemCorrente
        {
            get
            {
                return itemcorrente;
            }

            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private ElementiRetributivi.Model.ElementiRetributivi elementodaaccorpare;
        public ElementiRetributivi.Model.ElementiRetributivi ElementoDaAccorpare
        {
            get
            {
                return elementodaaccorpare;
            }

            set
            {
                elementodaaccorpare = value;
                OnPropertyChanged("ElementoDaAccorpare");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        private ElementiRetributiviProvider provider;

        public ObservableCollection<ElementiRetributivi.Model.ElementiRetributivi> ListaElementiRetributivi { get; private set; }

        private ObservableCollection<ElementiRetributiviAccorpabili> listaelementiaccorpabili;
        public ObservableCollection<ElementiRetributiviAccorpabili> ListaElementiAccorpabili
        {
            get
            {
                return listaelementiaccorpabili;
            }

            set
            {
                listaelementiaccorpabili = value;
                OnPropertyChanged("ListaElementiAccorpabili");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipi { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiCalcolo { get; set; }

        /// <summary>
        /// Default collection view over the list loaded in the constructor; the filter is attached
        /// to it.
        /// </summary>
        public ICollectionView ListaElementiView;

        private string filtroelementi { get; set; }

        public string FiltroElementi
        {
            get
            {
                return filtroelementi;
            }

            // Assigning Filter again makes the view apply the predicate to the new text.
            set
            {
                filtroelementi = value;
                ListaElementiView.Filter = ListaElementiViewFiltro;
                OnPropertyChanged("FiltroElementi");
            }
        }

        /// <summary>
        /// Case-insensitive substring match on Codice. For example, the filter "ab" keeps "XAB1". A
        /// null filter hides every row, and an empty string keeps them all, because Contains("") is
        /// true.
        /// </summary>
        private bool ListaElementiViewFiltro(object item)
        {
            ElementiRetributivi.Model.ElementiRetributivi c = (ElementiRetributivi.Model.ElementiRetributivi)item;

            if (c == null || FiltroElementi == null) return false;

            return c.Codice.ToUpper().Contains(FiltroElementi.ToUpper());
        }

        /// <summary>
        /// True while editing an element created by Aggiungi. Aggiorna uses it to run the duplicate
        /// check and passes it to the provider.
        /// </summary>
        public bool NuovoItem = false;

        public ElementiRetributiviVVM(ElementiRetributiviProvider provider)
        {
            this.provider = provider;
            ListaElementiRetributivi = this.provider.GetElementiRetributivi();

            AccorpaCommand = new DelegateCommand(o => Accorpa(), o => AbilitaAccorpaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

            // Codes here match the defaults set in the model's constructor.
            ListaTipi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "L", Descrizione = "LIVELLO" });
            ListaTipi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "PERSONALE" });
            ListaTipi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "GENERICA" });

            ListaTipiCalcolo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiCalcolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "FISSA" });
            ListaTipiCalcolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "CALCOLATA" });
            ListaTipiCalcolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "SCATTI DI ANZIANITA'" });
            ListaTipiCalcolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "Q", Descrizione = "QUANTITA'" });

            ListaElementiView = CollectionViewSource.GetDefaultView(ListaElementiRetributivi);

            // FiltroElementi is still null at this point, so no filter is attached until its
            // setter runs.
            if (!string.IsNullOrEmpty(FiltroElementi)) ListaElementiView.Filter = ListaElementiViewFiltro;
        }

        /// <summary>
        /// Merging needs a stored element; a new one still has Id 0.
        /// </summary>
        private bool AbilitaAccorpaCommand()
        {
            if ((ItemCorrente.Id == 0)) return false;

            return true;
        }

        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;

            return false;
        }

        private bool ControlloCommand()
        {
            if ((ItemCorrente.Id == 0)) return false;

            return true;
        }

        /// <summary>
        /// ListaElementiRetributivi's setter is private and raises nothing, so callers that
        /// reassign it call this to notify bindings.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaElementiRetributivi");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public void Aggiungi()
        {
            ItemCorrente = new ElementiRetributivi.Model.ElementiRetributivi();
            NuovoItem = true;
            VediPageGestione();
        }

        /// <summary>
        /// Binds the form to the list's own instance. Edits show in the list at once and are
        /// replaced when EsciPageGestione reloads from the provider.
        /// </summary>
        public void Modifica(ElementiRetributivi.Model.ElementiRetributivi item)
        {
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            ListaElementiRetributivi = provider.GetElementiRetributivi();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCElementiRetributiviGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // The duplicate check runs only for new items and uses exact, case-sensitive equality.
            // With "A01" stored, a new "A01" is rejected but "a01" passes.
            if (NuovoItem && ListaElementiRetributivi.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // On failure the form stays open, so the user can correct the data.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem)) return;

            EsciPageGestione();
            AggiornaStato();
        }

        public void Cancella()
        {
            // The default button is No, and only Yes goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.Cancella(ItemCorrente)) return;

            EsciPageGestione();
            AggiornaStato();
        }

        public void Accorpa()
        {
            ListaElementiAccorpabili = new ObservableCollection<ElementiRetributiviAccorpabili>();
            // The current element is excluded by Id, and candidates are sorted by code.
            foreach (var item in ListaElementiRetributivi.Where(x => x.Id != ItemCorrente.Id).OrderBy(o=>o.Codice))
            {
                ListaElementiAccorpabili.Add(new ElementiRetributiviAccorpabili(item));
            }
            WPFElementiMinimi w = new WPFElementiMinimi(this);
            // Modal: execution resumes only after the dialog closes. Annulla clears every tick, so
            // the zero-count check below returns.
            w.ShowDialog();

            if (ListaElementiAccorpabili.Count(x => x.Selezionato == true) == 0) return;

            //Controllo Indice di Calcolo
            bool controllo = false;
            foreach (var item in ListaElementiAccorpabili.Where(x => x.Selezionato == true))
            {
                // Elements can be merged only if IndiceCalcolo, Tipo and TipoCalcolo match and,
                // below, four flags match; swAssorbibile and swAssoggettamentoSindacato are not
                // compared. Example: current IndiceCalcolo 2 and a candidate with null counts as a
                // mismatch. One mismatch rejects the whole selection.
                if (ItemCorrente.IndiceCalcolo != item.IndiceCalcolo || ItemCorrente.Tipo != item.Tipo || ItemCorrente.TipoCalcolo != item.TipoCalcolo)
                {
                    controllo = true;
                    break;
                }

                if (ItemCorrente.swProvinciale != item.swProvinciale || 
                    ItemCorrente.swEsclusioneRetribuzione != item.swEsclusioneRetribuzione || 
                    ItemCorrente.swEsclusioneRiprPT != item.swEsclusioneRiprPT || 
                    ItemCorrente.swAziendale != item.swAziendale)
                {
                    controllo = true;
                    break;
                }
            }

            if (controllo)
            {
                MessageBox.Show("Non tutti gli elementi sono accorpabili");
                return;
            }

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;

            // Each ticked element is merged into the current one with bridator own provider call, after
            // the single confirmation.
            foreach (var item in ListaElementiAccorpabili.Where(x => x.Selezionato == true))
            {
                // The arguments are the source Id and then the target Id. The provider's return
                // value is not checked.
                provider.Accorpa(item.Id, ItemCorrente.Id);
            }

            // Reloads so the merged elements show in the new list; no change notification is
            // raised here.
            ListaElementiRetributivi = provider.GetElementiRetributivi();

            MessageBox.Show("Operazione Completata");
        }
    }
}
