/*
 * View model behind both meal-type controls: it holds the loaded list, its filtered view, the
 * record being edited and the commands the controls bind to. CaricaTP must run before
 * DescrizTPFiltro is set, since that setter uses ListaTPView, which CaricaTP creates. Edits go
 * through TPCorrente: NuovoTP or a double click opens the editor via InfoPage.VediPage, AggiornaTP
 * and CancellaTP call the provider, and then Esci hands the shared ListaUC stack to
 * InfoPage.EsciPage.
 */
using Controlli.Command;

using Libreria;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

using Libreria.Model;

using Libreria.DataContext;
using TipologiaPasti.Model;
using TipologiaPasti.DataAccess;

#nullable disable

namespace TipologiaPasti.VVModel
{
    public class TipologiaPastiVVM : ZENRELORModel
    {
        /// <summary>
        /// Created and seeded by Page1 before any navigation; both VediPageTPVisualizza and Esci
        /// pass it to InfoPage.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoTPCommand { get; private set; }
        public DelegateCommand AggiornaTPCommand { get; private set; }
        public DelegateCommand CancellaTPCommand { get; private set; }

        public string DescrizTPFiltro
        {
            get => descriztpfiltro;
            set
            {
                descriztpfiltro = value;
                // Reassigning Filter makes the view re-evaluate every item against the new text.
                ListaTPView.Filter = ListaTPFiltroDati;
                OnPropertyChanged("DescrizTPFiltro");
            }
        }
        private string descriztpfiltro;

        public Model.Tipologiapasti TPCorrente
        {
            get => tpcorrente;
            set
            {
                tpcorrente = value;
                OnPropertyChanged("TPCorrente");
            }
        }
        private Model.Tipologiapasti tpcorrente;

        public ObservableCollection<Model.Tipologiapasti> ListaTP
        {
            get => listatp;
            set
            {
                listatp = value;
                OnPropertyChanged("ListaTP");
            }
        }
        private ObservableCollection<Model.Tipologiapasti> listatp;

        public ICollectionView ListaTPView;

        private TipologiaPastiProvider provider;

        public TipologiaPastiVVM(TipologiaPastiProvider provider)
        {
            this.provider = provider;

            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

            NuovoTPCommand = new DelegateCommand(o => NuovoTP(), o => true);
            AggiornaTPCommand = new DelegateCommand(o => AggiornaTP(), o => this.CanAggiornaTP());
            CancellaTPCommand = new DelegateCommand(o => CancellaTP(), o => this.CanCancellaTP());
        }

        public void CaricaTP()
        {
            ListaTP = provider.GetCaricaTipologiaPasti();
            ListaTPView = CollectionViewSource.GetDefaultView(ListaTP);
        }

        private bool ListaTPFiltroDati(object item)
        {
            Tipologiapasti TTp = (Tipologiapasti)item;

            // A null filter text hides every item, while an empty string matches all, since
            // Contains("") is true.
            if (TTp == null || DescrizTPFiltro == null)
                return false;

            // Case-insensitive substring match: filter "col" and description "Colazione" are both
            // upper-cased, so the item is kept.
            return TTp.Descrizione.ToUpper().Contains(DescrizTPFiltro.ToUpper());
        }

        public void NuovoTP()
        {
            TPCorrente = new Model.Tipologiapasti();
            // Only swPastiErogatiImporto gets a default; Id stays 0, so CanCancellaTP refuses
            // deletion until the record is saved.
            TPCorrente.swPastiErogatiImporto = false;
            VediPageTPVisualizza();
        }

        public void VediPageTPVisualizza()
        {
            InfoPage.VediPage<UCTipologiaPasti>(ListaUC, this);
        }

        private bool CanAggiornaTP()
        {
            if (TPCorrente == null)
                return false;

            // Allows at most one hotel type in the loaded list: if ListaTP holds Id 3 flagged
            // hotel, saving Id 5 with the flag set is refused, while saving Id 3 itself passes.
            if (TPCorrente.swTipologiaHotel == true && ListaTP.Where(x => x.swTipologiaHotel == true && x.Id != TPCorrente.Id).Count() > 0)
                return false;

            if (string.IsNullOrEmpty(TPCorrente.Descrizione))
                return false;

            return true;
        }

        public void AggiornaTP()
        {
            provider.AggiornaTipologiaPasti(TPCorrente);
            Esci();
        }

        private bool CanCancellaTP()
        {
            if (TPCorrente == null)
                return false;

            // Id 0 marks a record from NuovoTP that has not been saved, so there is nothing to
            // delete.
            if (TPCorrente.Id == 0)
                return false;

            return true;
        }

        private void CancellaTP()
        {
            // No is the default button; any other answer, which with YesNo buttons is Yes, goes on
            // to delete.
            MessageBoxResult rslt = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);

            if (rslt == MessageBoxResult.No)
                return;

            provider.CancellaTipologiaPasti(TPCorrente);
            Esci();
        }

        private void Chiudi()
        {
            InfoGlobali.ChiudiPagina("TipologiaPasti");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }
    }
}
