/*
 * View model for the promotion list and management pages. The constructor loads the promotions and
 * the lookup lists; Aggiungi or Modifica then set ItemCorrente and open the management page
 * through VediPageGestione. That method rebuilds the four commands, whose can-execute checks
 * validate input and look for duplicates. Saving or deleting a detail line reloads the promotion's
 * detail list and starts a blank line. Leaving the page reloads the promotions, pops the page,
 * disposes the commands and reattaches the text filter.
 */
using System;
using System.Windows.Controls;
using Promozioni.DataAccess;
using System.ComponentModel;
using Promozioni.Model;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using System.Collections.Generic;
using Controlli.Command;
using System.Windows.Data;
using GestioneAnagrafica.Model;
using System.Windows;

namespace Promozioni.VVModel
{
    /// <summary>
    /// View model shared by the list and management controls: holds the promotion list with bridator
    /// text filter, the promotion and detail line being edited, lookup lists for the combos, and
    /// flags that enable the detail fields.
    /// </summary>
    public class PromozioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page1 creates this stack of shown controls and pushes the list control; it is passed to
        /// InfoPage.VediPage and EsciPage when the management page is opened and left.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private PromozioniProvider provider;
        private Promozioni.Model.Promozioni itemcorrente;
        private Promozioni.Model.Promozioniarticoli dettagliocorrente;
        private ObservableCollection<Promozioni.Model.Promozioni> listapromozioni;
        /// <summary>
        /// These back the sw properties that enable the detail area and each of its four lookup
        /// fields.
        /// </summary>
        private bool swdettaglio;
        private bool swdettaglioclifor;
        private bool swdettagliolistino;
        private bool swdettaglioarticolo;
        private bool swdettagliogruppo;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// These stay null until VediPageGestione first creates them, and EsciPageGestione disposes
        /// them.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand AggiornaCommandDettaglio { get; private set; }
        public DelegateCommand CancellaCommandDettaglio { get; private set; }
        /// <summary>
        /// Set by both a new promotion and a new detail line; the header's save picks insert or
        /// update by its Id, as the flag stays set after the first save and after a new line.
        /// </summary>
        public bool NuovoItem = false;
        /// <summary>
        /// Default view over ListaPromozioni. The filter is attached to it once FiltroPromozioni is
        /// set or the management page is left.
        /// </summary>
        public ICollectionView ListaPromozioniView;
        /// <summary>
        /// Starts as a placeholder built with the parameterless constructor; the management form's
        /// model constructor replaces it with itself.
        /// </summary>
        public UCPromozioniGestione UCPG = new UCPromozioniGestione();

        public Promozioni.Model.Promozioni ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        public Promozioni.Model.Promozioniarticoli DettaglioCorrente
        {
            get { return dettagliocorrente; }
            set
            {
                dettagliocorrente = value;
                OnPropertyChanged("DettaglioCorrente");
            }
        }

        public ObservableCollection<Promozioni.Model.Promozioni> ListaPromozioni
        {
            get { return listapromozioni; }
            set
            {
                listapromozioni = value;
                OnPropertyChanged("ListaPromozioni");
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClifor { get; set; }

        public ObservableCollection<Listinovendita> ListaListini { get; set; }
        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }
        public ObservableCollection<Promozioni.Model.Articoli> ListaArticoli { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRigoMovmag { get; set; }
        public ObservableCollection<ListaBarcode> ElencoBarCode { get; set; }

        /// <summary>
        /// Turned off by Aggiungi for an unsaved promotion, and turned on by Modifica and by a
        /// successful Aggiorna.
        /// </summary>
        public bool swDettaglio
        {
            get { return swdettaglio; }
            set
            {
                swdettaglio = value;
                OnPropertyChanged("swDettaglio");
            }
        }

        public bool swDettaglioClifor
        {
            get { return swdettaglioclifor; }
            set
            {
                swdettaglioclifor = value;
                OnPropertyChanged("swDettaglioClifor");
            }
        }

        public bool swDettaglioListino
        {
            get { return swdettagliolistino; }
            set
            {
                swdettagliolistino = value;
                OnPropertyChanged("swDettaglioListino");
            }
        }

        public bool swDettaglioArticolo
        {
            get { return swdettaglioarticolo; }
            set
            {
                swdettaglioarticolo = value;
                OnPropertyChanged("swDettaglioArticolo");
            }
        }

        public bool swDettaglioGruppo
        {
            get { return swdettagliogruppo; }
            set
            {
                swdettagliogruppo = value;
                OnPropertyChanged("swDettaglioGruppo");
            }
        }

        private string filtropromozioni = null;
        public string FiltroPromozioni
        {
            set
            {
                filtropromozioni = value;
                // The view is fetched again because EsciPageGestione replaces ListaPromozioni, and
                // a new collection has its own default view; setting Filter then re-runs the
                // filter on that view.
                ListaPromozioniView = CollectionViewSource.GetDefaultView(ListaPromozioni); //COMANDA il filtraggio della collection
                ListaPromozioniView.Filter = ListaPromozioniViewFiltro; //richiama una funzione di filtro (vedi sotto)
                OnPropertyChanged("FiltroPromozioni"); //eseguo il filtro                                
            }
            get { return filtropromozioni; }
        }
        /// <summary>
        /// Matching is a case-insensitive substring test on Descrizione through ToUpper, and a null
        /// or empty filter lets every promotion through. For example, the filter "est" matches
        /// Descrizione "Promo Estate", since "PROMO ESTATE" contains "EST".
        /// </summary>
        private bool ListaPromozioniViewFiltro(object item)
        {
            //preparo un oggetto 
            Promozioni.Model.Promozioni value = (Promozioni.Model.Promozioni)item;
            if (value == null) return false; //se è vuoto torno al mittente
            
            //elementi di filtro NOT NULL
            if (!string.IsNullOrEmpty(FiltroPromozioni)) if (!value.Descrizione.ToUpper().Contains(FiltroPromozioni.ToUpper())) return false; //provo a trovare il filtro, se la trovo ok, altrimenti notifico
            
            return true;
        }

        /// <summary>
        /// Loads the data up front without attaching the filter, so the list shows unfiltered until
        /// FiltroPromozioni is first set.
        /// </summary>
        public PromozioniVVM(PromozioniProvider provider)
        {
            this.provider = provider;
            ListaPromozioni = provider.GetPromozioni();
            ListaListini = provider.GetListini();
            ListaClifor = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaArticoli = provider.GetArticoli();
            ElencoBarCode = provider.GetBarcode();
            ListaGruppiMerceologici = provider.GetGruppiMerceologici();
            ListaTipiRigoMovmag = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("TIPOMOVMAG");
            ListaPromozioniView = CollectionViewSource.GetDefaultView(ListaPromozioni);    //COMANDA il filtraggio della collection
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Can-execute of save: it needs IsValid and no other promotion with the same code,
        /// ignoring case. For example, editing Id 5 with code "abc" while Id 7 has "ABC" gives c =
        /// 1, so IsDuplicate is set and save stays disabled. Id 5 itself is excluded by x.Id !=
        /// ItemCorrente.Id. IsDuplicate is reset at each check, so it clears once the clash is
        /// gone.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            //verifica se ci sono duplicati
            ItemCorrente.IsDuplicate = false;
            int c = 0;
            // With no code yet, the duplicate count stays 0 and IsValid alone decides.
            if (ItemCorrente.CodicePromozione != null)
            {
                c = (from x in ListaPromozioni
                     where x.CodicePromozione.ToUpper() == ItemCorrente.CodicePromozione.ToUpper() && x.Id != ItemCorrente.Id
                     select x).Count();
            }
            bool ic = ItemCorrente.IsValid; //verifica che non sia in errore
            if (c != 0) { ic = false; ItemCorrente.IsDuplicate = true; } //se c'è duplicaot il flag isvalid diventa errore ed scrive la variabile a video
            
            return ic;
        }

        private bool AbilitaCancellaCommand()
        {
            // Id 0 means the promotion has not been saved, so there is nothing to delete.
            if (ItemCorrente.Id == 0) return false;
            return true;
        }

        public void Aggiungi()
        {
            // The new promotion is for the current company, and the detail area stays off until
            // the header is saved.
            this.ItemCorrente = new Promozioni.Model.Promozioni();
            ItemCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value; //carico l'azienda corrente
            NuovoItem = true;
            this.swDettaglio = false;
            this.VediPageGestione();
        }

        public void Modifica(Promozioni.Model.Promozioni item)
        {
            this.ItemCorrente = new Promozioni.Model.Promozioni();
            this.ItemCorrente.ListaDettaglio = new ObservableCollection<Promozioni.Model.Promozioniarticoli>();
            // The promotion edited is the instance in ListaPromozioni with the same Id, so edits
            // show in the list directly; its detail lines are loaded fresh from the provider.
            this.ItemCorrente = ListaPromozioni.First(x => x.Id == item.Id);
            this.ItemCorrente.ListaDettaglio = provider.GetPromozioniDettaglio(item.Id);
            NuovoItem = false;
            this.swDettaglio = true;
            this.VediPageGestione();
        }

        public void Aggiorna()
        {
            // Inserts when Id is 0 and updates otherwise. On success, the detail area and all four
            // lookup fields are enabled so detail lines can be entered.
            bool flag = provider.Aggiorna(ItemCorrente, ItemCorrente.Id == 0);
            if (!flag) return;
            swDettaglio = true;
            swDettaglioListino = true;
            swDettaglioClifor = true;
            swDettaglioArticolo = true;
            swDettaglioGruppo = true;
        }

        public void Cancella()
        {
            // The dialog defaults to No, and any answer other than Yes leaves things as they are.
            // After a successful delete the page is left, which reloads the list.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            bool flag;
            flag = provider.Cancella(ItemCorrente);
            if (!flag) return;
            EsciPageGestione();
        }

        public void VediPageGestione()
        {
            // Commands are rebuilt at each opening, before the page that binds them is shown.
            CancellaCommand = new DelegateCommand(
                 new Action<object>(o => Cancella()),
                 new Func<object, bool>(o => this.AbilitaCancellaCommand()));
            AggiornaCommand = new DelegateCommand(
                 new Action<object>(o => Aggiorna()),
                 new Func<object, bool>(o => this.AbilitaAggiornaCommand()));
            AggiornaCommandDettaglio = new DelegateCommand(
                 new Action<object>(o => AggiornaDettaglio()),
                 new Func<object, bool>(o => this.AbilitaAggiornaCommandDettaglio()));
            CancellaCommandDettaglio = new DelegateCommand(
                 new Action<object>(o => CancellaDettaglio()),
                 new Func<object, bool>(o => this.AbilitaCancellaCommandDettaglio()));

            //imposto lista dettaglio
            DettaglioCorrente = new Promozioni.Model.Promozioniarticoli();
            // Shows the management page with this model on the ListaUC stack, after the commands
            // and the blank detail line exist.
            Libreria.InfoPage.VediPage<UCPromozioniGestione>(ListaUC, this);
        }

        public void EsciPageGestione()
        {
            // Reloads the promotions first so the list control shows saved changes. The filter is
            // then attached to the new collection's default view, since the reload replaced the
            // collection.
            ListaPromozioni = provider.GetPromozioni();
            Libreria.InfoPage.EsciPage(ListaUC);
            this.AggiornaCommand.Dispose();
            this.CancellaCommand.Dispose();
            this.CancellaCommandDettaglio.Dispose();
            this.AggiornaCommandDettaglio.Dispose();
            ListaPromozioniView = CollectionViewSource.GetDefaultView(ListaPromozioni);    //COMANDA il filtraggio della collection
            ListaPromozioniView.Filter = ListaPromozioniViewFiltro; //richiama una funzione di filtro (vedi sotto)
        }

        /// <summary>
        /// Prompts for a barcode and sets the current line's article from the first matching entry
        /// in ElencoBarCode; with no match the line is left unchanged.
        /// </summary>
        public void RicercaBarcode()
        {
            string barcode = string.Empty;
            Controlli.InputBox ib = new Controlli.InputBox("Codice a barre", Controlli.TipoTexbox.VCodiceMagazzino, 20);
            ib.ShowDialog();
            if (!string.IsNullOrEmpty(ib.Valore.ToString()))
            {
                barcode = ib.Valore.ToString();
                // A 12-character code gets a leading zero to make 13, so "123456789012" is looked
                // up as "0123456789012".
                if (barcode.Trim().Length == 12) barcode = "0" + barcode;
                ListaBarcode lb = ElencoBarCode.FirstOrDefault(x => x.CodiceBarCode == barcode);
                if (lb != null) DettaglioCorrente.IdArticolo = lb.IdArticolo;
            }
        }

        #region Metodi DETTAGLIO

        private bool AbilitaCancellaCommandDettaglio()
        {
            // Only a saved line, one with a non-zero Id, can be deleted.
            if (DettaglioCorrente.Id == 0) return false;
            return true;
        }

        private bool AbilitaAggiornaCommandDettaglio() //controllo i duplicati con ElencoTemporaneo
        {
            //verifica se ci sono duplicati
            int c = 0;
            DettaglioCorrente.IsDuplicate = false;
            if (DettaglioCorrente != null && DettaglioCorrente.IdPromozioni != 0 && ItemCorrente != null && ItemCorrente.ListaDettaglio != null)
            {
                // A line counts as a duplicate only when all four ids of the current line have
                // values and another line of this promotion matches them all. For example, a
                // current line with IdCliente null fails HasValue, so c stays 0. Lines with
                // IdPromozioni 0 skip the check entirely.
                c = (from x in ItemCorrente.ListaDettaglio
                     where x.IdPromozioni == ItemCorrente.Id &&
                           (DettaglioCorrente.IdListinoVendita.HasValue && x.IdListinoVendita == DettaglioCorrente.IdListinoVendita &&
                            DettaglioCorrente.IdCliente.HasValue && x.IdCliente == DettaglioCorrente.IdCliente &&
                            DettaglioCorrente.IdArticolo.HasValue && x.IdArticolo == DettaglioCorrente.IdArticolo &&
                            DettaglioCorrente.IdGruppoMerceologico.HasValue && x.IdGruppoMerceologico == DettaglioCorrente.IdGruppoMerceologico &&
                            x.Id != DettaglioCorrente.Id)
                     select x).Count();
            }

            bool ic = DettaglioCorrente.IsValid; //verifica che non sia in errore

            if (c != 0) { ic = false; DettaglioCorrente.IsDuplicate = true; } //se c'è duplicaot il flag isvalid diventa errore ed scrive la variabile a video

            return ic;
        }

        public void AggiungiDettaglio()
        {
            DettaglioCorrente = new Promozioni.Model.Promozioniarticoli();
            DettaglioCorrente.IdPromozioni = ItemCorrente.Id;
            // NuovoItem is set here too, and all four lookup fields are enabled before focus goes
            // to the customer combo of the form registered as UCPG.
            NuovoItem = true;
            this.swDettaglioListino = true;
            this.swDettaglioClifor = true;
            this.swDettaglioArticolo = true;
            this.swDettaglioGruppo = true;
            UCPG.cboClientePromo.Focus();
        }

        private void CancellaDettaglio()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            bool flag;
            // After a delete, the detail list is reloaded from the provider and a blank line
            // replaces the deleted one.
            flag = provider.CancellaDettaglio(DettaglioCorrente);
            if (!flag) return;
            ItemCorrente.ListaDettaglio = provider.GetPromozioniDettaglio(ItemCorrente.Id);
            DettaglioCorrente = new Promozioni.Model.Promozioniarticoli();
        }

        private void AggiornaDettaglio()
        {
            // A save reloads the whole detail list rather than patching it, then clears the edited
            // line; the sw flags keep their current values.
            bool flag = provider.AggiornaDettaglio(DettaglioCorrente);
            if (!flag) return;
            ItemCorrente.ListaDettaglio = provider.GetPromozioniDettaglio(ItemCorrente.Id);
            DettaglioCorrente = new Promozioni.Model.Promozioniarticoli();
        }

        #endregion
    }
}
