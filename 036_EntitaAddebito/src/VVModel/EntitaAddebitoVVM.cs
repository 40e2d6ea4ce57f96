/*
 * View-model for the billing-entity page. The constructor loads the facilities, counterparties,
 * anagrafiche and channels, and selects the first facility. CaricaEntitaAddebito reloads the
 * entities of the selected facility and replaces the collection view. Both filter properties
 * re-attach the filter predicate to that view. The new, save and delete actions move between the
 * controls in ListaUC, and Chiudi closes the whole page.
 */
using EntitaAddebito.DataAccess;
using EntitaAddebito.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace EntitaAddebito.VVModel
{
    public class EntitaAddebitoVVM:ZENRELORModel
    {

        #region Autonotify
        /// <summary>
        /// This view is replaced on every CaricaEntitaAddebito, so the filter setters act on the
        /// latest one.
        /// </summary>
        public ICollectionView ListaEntitaAddebitoView;

        private EntitaAddebitoProvider provider;
        /// <summary>
        /// Page1 creates this stack and pushes the list control first.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private Model.EntitaAddebito entitaaddebitocorrente; public Model.EntitaAddebito EntitaAddebitoCorrente { get { return entitaaddebitocorrente; } set { entitaaddebitocorrente = value; OnPropertyChanged("EntitaAddebitoCorrente"); } }
        private ObservableCollection<Model.EntitaAddebito> listaentitaaddebito; public ObservableCollection<Model.EntitaAddebito> ListaEntitaAddebito { get { return listaentitaaddebito; } set { listaentitaaddebito = value; OnPropertyChanged("ListaEntitaAddebito"); } }
        /// <summary>
        /// Setting Filter again makes the view re-evaluate every item with the new text.
        /// </summary>
        private string descrizioneentitaaddebitofiltro; public string DescrizioneEntitaAddebitoFiltro { get { return descrizioneentitaaddebitofiltro; } set { descrizioneentitaaddebitofiltro = value; ListaEntitaAddebitoView.Filter = ListaEntitaAddebitoFiltroDati; OnPropertyChanged("DescrizioneEntitaAddebitoFiltro"); } }
        private DateTime? datafiltro; public DateTime? DataFiltro { get { return datafiltro; } set { datafiltro = value; ListaEntitaAddebitoView.Filter = ListaEntitaAddebitoFiltroDati; OnPropertyChanged("DataFiltro"); } }
        private ObservableCollection<Model.Strutturericettive> listasr; public ObservableCollection<Model.Strutturericettive> ListaSR { get { return listasr; } set { listasr = value; OnPropertyChanged("ListaSR"); } }
        private Model.Strutturericettive strutturaricettivacorrente; public Model.Strutturericettive StrutturaRicettivaCorrente { get { return strutturaricettivacorrente; } set { strutturaricettivacorrente = value; OnPropertyChanged("StrutturaRicettivaCorrente"); } }
        private ObservableCollection<Model.Clifor> listaclifor; public ObservableCollection<Model.Clifor> ListaClifor { get { return listaclifor; } set { listaclifor = value; OnPropertyChanged("ListaClifor"); } }
        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica; public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica { get { return listaanagrafica; } set { listaanagrafica = value; OnPropertyChanged("ListaAnagrafica"); } }
        private ObservableCollection<Model.Canali> listacanali; public ObservableCollection<Model.Canali> ListaCanali { get { return listacanali; } set { listacanali = value; OnPropertyChanged("ListaCanali"); } }
        #endregion

        // COSTRUTTORE
        public EntitaAddebitoVVM(EntitaAddebitoProvider provider)
        {
            this.provider = provider;
            ListaSR = this.provider.GetCaricaSR();
            // An empty or null list leaves no facility selected, which makes CaricaEntitaAddebito
            // do nothing.
            StrutturaRicettivaCorrente = (ListaSR != null && ListaSR.Count > 0) ? ListaSR[0] : null;

            ListaClifor = this.provider.GetClifor();
            ListaAnagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafiche();
            ListaCanali = this.provider.GetCanali();
        }

        public void CaricaEntitaAddebito()
        {

            if (StrutturaRicettivaCorrente != null)
            {
                // Each reload swaps in a new collection and takes bridator default view, which starts
                // with no filter.
                ListaEntitaAddebito = provider.GetCaricaEntitaAddebito(StrutturaRicettivaCorrente.Id);
                ListaEntitaAddebitoView = CollectionViewSource.GetDefaultView(ListaEntitaAddebito);
            }
        }

        public void NuovoEntitaAddebito()
        {
            // An Id of 0 is rejected as well as a missing facility.
            if (StrutturaRicettivaCorrente == null || StrutturaRicettivaCorrente.Id == 0)
            {
                MessageBox.Show("Attenzione bisogna prima selezionare una struttura ricettiva",InfoGlobali.TitoloMessaggio);
                return;
            }

            EntitaAddebitoCorrente = new Model.EntitaAddebito();
            // Copying the facility id makes the new entity pass the IdStrutturaRicettiva check in
            // its error indexer.
            EntitaAddebitoCorrente.IdStrutturaRicettiva = StrutturaRicettivaCorrente.Id;
            VediPageEntitaAddebito();
        }

        public void VediPageEntitaAddebito()
        {
            InfoPage.VediPage<UCEntitaAddebitoGestione>(ListaUC, this);
        }

        public void AggiornaEntitaAddebito()
        {
            // Example: DataInizio 10 March with DataFine 5 March is rejected, and the equal dates
            // 5 to 5 pass.
            if (EntitaAddebitoCorrente.DataInizio.IsNullOrZero() || EntitaAddebitoCorrente.DataFine.IsNullOrZero() || EntitaAddebitoCorrente.DataInizio > EntitaAddebitoCorrente.DataFine)
            {
                MessageBox.Show("Periodo non valido",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }

            provider.AggiornaEntitaAddebito(EntitaAddebitoCorrente);
            // The form is left only after a valid save, so a rejected period keeps the user on it.
            Esci();
        }

        internal void CancellaEntitaAddebito()
        {
            // Controlla se la prenotazione è colegata a un addebito
            if (EntitaAddebitoCorrente.Id != 0 && provider.ControlloAddebiti(EntitaAddebitoCorrente.Id))
            {
                MessageBox.Show("Impossibile cancellare la prenotazione per presenza di addebiti!",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // No is the default result, and that answer aborts the delete.
            if (MessageBox.Show("Confermi la cancellazione dell'entità di addebito?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaEntitaAddebito(EntitaAddebitoCorrente);
            Esci();
        }

        public void Chiudi()
        {
            // This closes the page by the same key that Page1 uses.
            InfoGlobali.ChiudiPagina("EntitaAddebito");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

        private bool ListaEntitaAddebitoFiltroDati(object item)
        {
            bool TuttiDati = true;
            Model.EntitaAddebito Dati = (Model.EntitaAddebito)item;

            // An item is kept only when a description filter is set, even if it is an empty
            // string.
            if (Dati == null || DescrizioneEntitaAddebitoFiltro == null)
                return false;

            // Both sides are lowered, so the match ignores case: "Camera" matches filter "cam".
            TuttiDati = Dati.Descrizione.ToLower().Contains(DescrizioneEntitaAddebitoFiltro.ToLower());

            if (TuttiDati)
            {
                // The date test is inclusive. With DataFiltro 15 and a period from 10 to 20 the
                // item stays, but with DataFiltro 21 it is hidden because DataFine < DataFiltro.
                if (!DataFiltro.IsNullOrZero() && (Dati.DataInizio > DataFiltro || Dati.DataFine < DataFiltro))
                    TuttiDati = false;
            }

            return TuttiDati;

        }
    }
}
