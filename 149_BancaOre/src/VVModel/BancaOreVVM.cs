/*
 * View model shared by the banca ore list and detail pages. It holds the loaded list and the entry
 * being edited, exposes commands for new, save, delete, close and exit, and passes data work to
 * BancaOreProvider. Navigation goes through InfoPage with the ListaUC stack, which the hosting
 * page must fill before any page is opened. Save and delete both end by leaving the detail page
 * through Esci.
 */
using BancaOre.DataAccess;
using BancaOre.Model;
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows.Media.TextFormatting;

namespace BancaOre.VVModel
{
    public class BancaOreVVM : ZENRELORModel
    {
        /// <summary>
        /// Page1 pushes the list control as the first entry, and InfoPage.VediPage and EsciPage
        /// receive this stack to move between pages.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        public PannelloBottoni Pannello { get; set; }

        private ObservableCollection<Bancaore> listabancaore;
        private Bancaore bancaorecorrente;

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        public DelegateCommand NuovoBancaOreCommand { get; private set; }
        public DelegateCommand AggiornaBancaOreCommand { get; private set; }
        public DelegateCommand CancellaBancaOreCommand { get; private set; }

        public ObservableCollection<Bancaore> ListaBancaOre
        {
            get { return listabancaore; }
            set
            {
                listabancaore = value;
                OnPropertyChanged("ListaBancaOre");
            }
        }
        public Bancaore BancaOreCorrente
        {
            get { return bancaorecorrente; }
            set
            {
                bancaorecorrente = value;
                OnPropertyChanged("BancaOreCorrente");
            }
        }

        private BancaOreProvider provider;

        public BancaOreVVM(BancaOreProvider provider)
        {
            this.provider = provider;

            NuovoBancaOreCommand = new DelegateCommand(o => NuovoBancaOre(), o => true);
            AggiornaBancaOreCommand = new DelegateCommand(o => AggiornaBancaOre(), o => CanAggiornaBancaOre());
            CancellaBancaOreCommand = new DelegateCommand(o => CancellaBancaOre(), o => CanCancellaBancaOre());

            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
        }

        public void CaricaBancaOre()
        {
            ListaBancaOre = provider.GetListaBancaOre();
        }

        public void VediPageUCBancaOre()
        {
            InfoPage.VediPage<UCBancaOre>(ListaUC, this);
        }

        private void NuovoBancaOre()
        {
            // A fresh entry has Id 0, so delete stays disabled for it, and on save the provider
            // adds a row when none has that Id.
            BancaOreCorrente = new Bancaore();
            VediPageUCBancaOre();
        }

        /// <summary>
        /// Save is enabled only when an entry exists and bridator description is non-empty.
        /// </summary>
        private bool CanAggiornaBancaOre()
        {
            if (BancaOreCorrente == null) return false;
            return !string.IsNullOrEmpty(BancaOreCorrente.Descrizione);
        }

        private void AggiornaBancaOre()
        {
            provider.AggiornaBancaOre(BancaOreCorrente);

            // Leaves the detail page after saving; BancaOreCorrente is still the same object and
            // now carries its stored Id.
            Esci();
        }

        private bool CanCancellaBancaOre()
        {
            if (BancaOreCorrente == null) return false;
            // An Id of 0 marks an entry that was never saved, so there is nothing to delete.
            return !FunzioniNumeriche.IsNullOrZero(BancaOreCorrente.Id);
        }

        private void CancellaBancaOre()
        {
            var mb = System.Windows.MessageBox.Show("Confermi la cancellazione del banca ore?",
                InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo,
                System.Windows.MessageBoxImage.Question,
                System.Windows.MessageBoxResult.No);
            // No is the default button, so pressing Enter cancels the deletion.
            if (mb == System.Windows.MessageBoxResult.No) return;

            provider.CancellaBancaOra(BancaOreCorrente);

            Esci();
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            var uc = ListaUC.Peek();
        }

        private void ChiudiPage()
        {
            // Closes the whole BancaOre page by name, unlike Esci, which works on ListaUC.
            InfoGlobali.ChiudiPagina("BancaOre");
        }
    }
}
