/*
 * View model for a page that edits named groups of registry records. The provider returns one flat
 * list in which rows with IdSelezioniAnagrafiche 0 are the groups and the other rows link a
 * group's Id to an IdAnagrafica. Choosing a group through SelezionaAnagraficaCorrente rebuilds its
 * members from ListaAnagrafiche. Nuovo turns the page's "cboSelezione" combo into an editable text
 * box for a new group's description. Aggiorna saves, reloads and restores the combo's SelectedItem
 * binding, so Aggiorna is expected to follow a Nuovo that found the combo.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;


namespace GestioneAnagrafica.VVModel
{
    public class SelezioniAnagraficheVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Stack of open pages; Peek gives the current page, where Nuovo and Aggiorna look up the
        /// combo.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private SelezioniAnagraficheProvider provider;

        public DelegateCommand NuovoCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        /// <summary>
        /// The combo's SelectedItem binding, kept aside while Nuovo replaces it so Aggiorna can put
        /// it back.
        /// </summary>
        private Binding bindingCombo = null;


        private ObservableCollection<AnagraficaSelezione> listaanagrafiche;
        public ObservableCollection<AnagraficaSelezione> ListaAnagrafiche
        {
            set
            {
                listaanagrafiche = value;
                OnPropertyChanged("ListaAnagrafiche");
            }
            get { return listaanagrafiche; }
        }
        /// <summary>
        /// Must be assigned before DescrizioneAnagraficaFiltro is set, because that setter installs
        /// the filter on it.
        /// </summary>
        public ICollectionView ListaAnagraficheView;

        private ObservableCollection<AnagraficaSelezione> listaanagraficheselezionate;
        public ObservableCollection<AnagraficaSelezione> ListaAnagraficheSelezionate
        {
            set
            {
                listaanagraficheselezionate = value;
                OnPropertyChanged("ListaAnagraficheSelezionate");
            }
            get { return listaanagraficheselezionate; }
        }

        public string descrizioneanagraficafiltro;
        public string DescrizioneAnagraficaFiltro
        {
            set
            {
                descrizioneanagraficafiltro = value;
                // Each set installs the filter again, which makes the view re-run it against the
                // new text.
                ListaAnagraficheView.Filter = ListaAnagraficheFiltroDati;
                OnPropertyChanged("DescrizioneAnagraficaFiltro");
            }
            get { return descrizioneanagraficafiltro; }
        }



        /// <summary>
        /// The unsplit provider list, kept so CaricaDettaglio can find a group's member rows
        /// without calling the provider again.
        /// </summary>
        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagraficheappoggio;
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagraficheAppoggio
        {
            set
            {
                listaselezionianagraficheappoggio = value;
                OnPropertyChanged("ListaSelezioniAnagraficheAppoggio");
            }
            get { return listaselezionianagraficheappoggio; }
        }


        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;
        /// <summary>
        /// Holds only the group rows, each given its own empty detail collection.
        /// </summary>
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            set
            {
                listaselezionianagrafiche = value;
                OnPropertyChanged("ListaSelezioniAnagrafiche");
            }
            get { return listaselezionianagrafiche; }
        }


        private SelezioniAnagrafiche selezionaanagraficacorrente;
        public SelezioniAnagrafiche SelezionaAnagraficaCorrente
        {
            set
            {
                // The setter rebuilds the members of the new group, so assigning a group is enough
                // to refresh the member list.
                selezionaanagraficacorrente = value;
                // Carica i dettagli
                CaricaDettaglioSelezioniAnagrafiche();
                OnPropertyChanged("SelezionaAnagraficaCorrente");
            }
            get
            {
                return selezionaanagraficacorrente;
            }
        }

        public SelezioniAnagraficheVVM(SelezioniAnagraficheProvider provider)
        {
            this.provider = provider;
            // Runs before ListaAnagrafiche exists, so selecting the first group here loads no
            // members: CaricaDettaglio returns early on the null list.
            this.CaricaSelezioniAnagrafiche(true);
            ListaAnagrafiche = new ObservableCollection<AnagraficaSelezione>();
            ListaAnagraficheSelezionate = new ObservableCollection<AnagraficaSelezione>();
            // New and exit are always enabled; save and delete are gated by CanAggiorna and
            // CanCancella.
            NuovoCommand = new DelegateCommand(o => Nuovo(), o => true);
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => CanAggiorna());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => CanCancella());
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
        }



        private void CaricaSelezioniAnagrafiche(bool posiziona)
        {
            // Both lists are replaced with new objects on every call, so group instances held from
            // an earlier load are no longer in ListaSelezioniAnagrafiche.
            ListaSelezioniAnagraficheAppoggio = provider.ListaSelezionaAnagrafiche();
            ListaSelezioniAnagrafiche = new ObservableCollection<SelezioniAnagrafiche>();

            foreach (var record in ListaSelezioniAnagraficheAppoggio
                .Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
                ListaSelezioniAnagrafiche.Add(record);
            }
            if (! posiziona) return;

            // The guard keeps the next line from dereferencing a null group when no groups exist.
            if (ListaSelezioniAnagrafiche.Count != 0)
            {
                SelezionaAnagraficaCorrente = ListaSelezioniAnagrafiche.FirstOrDefault();
                // Runs after the setter has loaded members, so the group's detail collection ends
                // empty while ListaAnagraficheSelezionate keeps what the setter added.
                SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
            }
        }



        private void CaricaDettaglioSelezioniAnagrafiche()
        {
            if (SelezionaAnagraficaCorrente == null) return;
            if (ListaAnagrafiche == null) return;
        
            // A fresh collection, so members of the previously shown group do not carry over.
            ListaAnagraficheSelezionate = new ObservableCollection<AnagraficaSelezione>();
        
            foreach (var record in ListaSelezioniAnagraficheAppoggio
                .Where(z => z.IdSelezioniAnagrafiche == SelezionaAnagraficaCorrente.Id))
            {
                // Example: current group Id 5 with rows (5, 12) and (5, 30) adds the records with
                // Id 12 and 30 to both the member list and the group's detail collection.
                var a = ListaAnagrafiche.FirstOrDefault(z => z.Id == record.IdAnagrafica);
                ListaAnagraficheSelezionate.Add(a);
                if (SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio == null)
                    SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
                SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio.Add(new SelezioniAnagraficheDettaglio {  AnagraficaSelezione=a});
            }
        }


        public void Nuovo()
        {
            var v = ListaUC.Peek();
            var cbo1 = v.FindName("cboSelezione") as Controlli.ComboBox;
            if (cbo1 != null)
            {
                // Captured only while unset, so a second Nuovo, which finds the binding already
                // cleared, keeps the original.
                if (bindingCombo == null) this.bindingCombo = BindingOperations.GetBinding(cbo1,Selector.SelectedItemProperty);
                // The setter runs CaricaDettaglio for this new group before its fields are set
                // here.
                SelezionaAnagraficaCorrente = new SelezioniAnagrafiche();
                SelezionaAnagraficaCorrente.swTutte = false;
                SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
                ListaAnagraficheSelezionate = new ObservableCollection<AnagraficaSelezione>();
                // Both bindings are removed before Text is bound two-way to the new group's
                // Descrizione, so typed text becomes the description that CanAggiorna checks.
                BindingOperations.ClearBinding(cbo1, Selector.SelectedItemProperty);
                BindingOperations.ClearBinding(cbo1, System.Windows.Controls.ComboBox.TextProperty);
                var b = new Binding();
                b.Path = new PropertyPath("Descrizione");
                b.Source = SelezionaAnagraficaCorrente;
                b.Mode = BindingMode.TwoWay;
                cbo1.SetBinding(System.Windows.Controls.ComboBox.TextProperty, b);
                cbo1.IsEditable = true;
                // Applies the template after the change to IsEditable and before focusing.
                cbo1.ApplyTemplate();
                cbo1.Focus();
            }
        }





        private void Aggiorna()
        {
            provider.Aggiorna(SelezionaAnagraficaCorrente);
            // Only the Id can locate the saved group again, since the reload replaces every group
            // object.
            var idselezionaanagraficacorrente = SelezionaAnagraficaCorrente.Id;
            // With false, the reload does not move the selection to the first group, so the saved
            // group can be reselected by bridator Id below.
            CaricaSelezioniAnagrafiche(false);

            // riattacco la combox
            var v = ListaUC.Peek();
            var cbo1 = v.FindName("cboSelezione") as Controlli.ComboBox;
            if (cbo1 != null && cbo1.IsEditable)
            {
                // Undoes Nuovo's editable mode and restores the saved SelectedItem binding; a
                // combo that is not editable is left as it is.
                cbo1.IsEditable = false;
                cbo1.ApplyTemplate();
                cbo1.SetBinding(Selector.SelectedItemProperty, this.bindingCombo);
            }
            // Selects the fresh instance with the saved Id.
            cbo1.SelectedItem = ListaSelezioniAnagrafiche.FirstOrDefault(z => z.Id == idselezionaanagraficacorrente);
                        
        }

        private bool CanAggiorna()
        {
            if (SelezionaAnagraficaCorrente == null) return false;
            // Saving needs a description, which during Nuovo comes from the combo's text.
            return (!string.IsNullOrEmpty(SelezionaAnagraficaCorrente.Descrizione));
        }

        private void Cancella()
        {
            // No is the default button, and any answer but Yes leaves the group untouched.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.Cancella(SelezionaAnagraficaCorrente);
            ListaAnagraficheSelezionate = new ObservableCollection<AnagraficaSelezione>();
            // Reloading with true puts the first remaining group on screen.
            CaricaSelezioniAnagrafiche(true);
        }

        private bool CanCancella()
        {
            if (SelezionaAnagraficaCorrente == null) return false;
            // Only a group with a non-zero Id can be deleted.
            return (SelezionaAnagraficaCorrente.Id != 0);
        }


        public void Esci()
        {
            // Closing goes through InfoPage.EsciPage with the whole page stack.
            Libreria.InfoPage.EsciPage(ListaUC);
        }


        #region Gestione Anagrafiche

        public void AggiungiAnagrafica(AnagraficaSelezione anagrafica)
        {
            if (SelezionaAnagraficaCorrente == null) return;
            // A record already in the group, by Id, is skipped, so it never appears twice; both
            // collections are updated together so they stay parallel.
            if (ListaAnagraficheSelezionate.FirstOrDefault(z => z.Id == anagrafica.Id) == null)
            {
                ListaAnagraficheSelezionate.Add(anagrafica);
                SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio.Add(new SelezioniAnagraficheDettaglio { AnagraficaSelezione = anagrafica });
            }
        }

        public void RimuoviAnagrafica(AnagraficaSelezione anagrafica)
        {
            // The membership check is by Id; the detail entry is also found by Id and removed
            // together with the record, keeping the two collections parallel.
            if (ListaAnagraficheSelezionate.FirstOrDefault(z => z.Id == anagrafica.Id) != null)
            {
                ListaAnagraficheSelezionate.Remove(anagrafica);
                var a = SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio.FirstOrDefault(z => z.AnagraficaSelezione.Id == anagrafica.Id);
                SelezionaAnagraficaCorrente.SelezioniAnagraficheDettaglio.Remove(a);
            }
        }


        /// <summary>
        /// Matching is case-insensitive and finds the text anywhere in RagionprineVane. A null or
        /// empty filter shows every record.
        /// </summary>
        private bool ListaAnagraficheFiltroDati(object item)
        {
            // Example: the filter "ros" keeps a record whose RagionprineVane is "Rossi Srl", since
            // both sides are upper-cased before Contains.
            var i = (AnagraficaSelezione)item;
            if (i == null) return false;
            else if (DescrizioneAnagraficaFiltro != null && !string.IsNullOrEmpty(DescrizioneAnagraficaFiltro))
                return i.RagionprineVane.ToUpper().Contains(DescrizioneAnagraficaFiltro.ToUpper());
            else
                return true;
        }
        #endregion
    }
}
