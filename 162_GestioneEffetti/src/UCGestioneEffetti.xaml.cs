/*
 * Three user controls that each take the same GestioneEffettiVVM, make it their DataContext and
 * forward clicks and double clicks to its methods, keeping no state beyond that reference.
 * UCGestioneEffetti is the main view: it prints, runs checks and opens an item from the list.
 * UCGestioneEffettiGestione handles update, association and its own exit through the model. The
 * main and print views instead close the whole page directly by name through InfoGlobali.
 */
using Controlli;
using GestioneEffetti.DataAccess;
using GestioneEffetti.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneEffetti
{
    /// <summary>
    /// Interaction logic for UCGestioneEffetti.xaml
    /// </summary>
    public partial class UCGestioneEffetti : UserControl
    {
        GestioneEffetti.VVModel.GestioneEffettiVVM model = null;

        /// <summary>
        /// Page1 passes in the model whose ListaUC stack holds this control, so every handler below
        /// acts on that shared instance.
        /// </summary>
        public UCGestioneEffetti(GestioneEffettiVVM model)
        {
            InitializeComponent();

            this.model = model;
            // The model is also the binding source, so bound fields see bridator changes.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneEffetti");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            //110615 setto il primo parametro
            cboClifor.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoStampa();
        }

        private void lstEffetti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed untyped, and it is null when nothing in the list is selected.
            model.ModificaEffetto(lstEffetti.SelectedItem);
        }

        private void btnControlli_Click(object sender, RoutedEventArgs e)
        {
            model.ControllEffetti();
        }
    }

    /// <summary>
    /// Interaction logic for UCGestioneEffettiGestione.xaml
    /// </summary>
    public partial class UCGestioneEffettiGestione : UserControl
    {
        GestioneEffetti.VVModel.GestioneEffettiVVM model = null;

        /// <summary>
        /// The parameterless constructor skips InitializeComponent and leaves model null, so bridator
        /// buttons would fail.
        /// </summary>
        public UCGestioneEffettiGestione()
        {
        }

        public UCGestioneEffettiGestione(GestioneEffettiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        /// <summary>
        /// Unlike the other two views, exit here is left to the model instead of closing the page
        /// by name.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaEffetto();
        }

        private void btnAssocia_Click(object sender, RoutedEventArgs e)
        {
            // Association is only attempted when the current item's amount is exactly zero; any
            // other amount makes the click do nothing.
            if (model.EffettoCorrente.ImportoEffetto == 0)
                model.AssociaScadenza();
        }
    }

    /// <summary>
    /// Interaction logic for UCGestioneEffettiStampa.xaml 
    /// </summary>
    public partial class UCGestioneEffettiStampa : UserControl
    {
        GestioneEffetti.VVModel.GestioneEffettiVVM model = null;

        public UCGestioneEffettiStampa()
        {
        }

        public UCGestioneEffettiStampa(GestioneEffettiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Leaving the print view closes the whole page, as the main view's exit does, rather than
        /// returning to the main view.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneEffetti");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            //110615 setto il primo parametro
            txtDallaData.Focus();
        }

        //201102
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }
    }
}
