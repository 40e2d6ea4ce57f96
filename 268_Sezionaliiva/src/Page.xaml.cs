/*
 * Three WPF views share one SezionaliivaVVM. Page1 creates the provider and view model, puts the
 * list control at the bottom of the view model's control stack and hosts it in its grid.
 * UCSezionaliiva is the list view: it passes clicks, double clicks and filter changes on to the
 * view model, which opens the edit view through InfoPage. UCSezionaliivaGestione is the edit view:
 * it stores itself in the view model's UCSC field and runs the view model's checks when its combo
 * boxes lose focus.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using Libreria;
using Sezionaliiva.DataAccess;
using Sezionaliiva.VVModel;

namespace Sezionaliiva
{
    public partial class Page1 : Page
    {
        public SezionaliivaVVM Model { get { return model; } }

        private SezionaliivaVVM model = null;

        /// <summary>
        /// Builds the list view, creates the navigation stack of views and pushes the list as bridator
        /// bottom entry. The edit view is pushed on top of it and popped on exit.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            SezionaliivaProvider provider = new SezionaliivaProvider();
            model = new SezionaliivaVVM(provider);
            UCSezionaliiva uc = new UCSezionaliiva(model);
            // The stack must exist before any edit starts, because the view model's open and exit
            // methods pass it to InfoPage.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }

    public partial class UCSezionaliiva : UserControl
    {
        private SezionaliivaVVM model = null;

        public UCSezionaliiva(SezionaliivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sezionaliiva");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            Main.ElsatixRepo print = new Main.ElsatixRepo("Sezionaliiva", model.ListaSezionaliIva, "Sezionaliiva.rdlc");
            print.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Modifica edits a copy of the selected row.
            model.Modifica((Model.Sezionaliiva)listView1.SelectedItem);
        }

        private void cmbRegistroIVA_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the register filter reloads the list through the provider with the current
            // TipoFiltro.
            model.LeggiRegistriIVA();
        }
    }

    public partial class UCSezionaliivaGestione : UserControl
    {
        private SezionaliivaVVM model = null;

        public UCSezionaliivaGestione(SezionaliivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Duplica needs this reference to re-enable the section number box.
            this.model.UCSC = this;
        }

        public UCSezionaliivaGestione() { }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A stored record keeps its register and number locked, since save treats that pair as
            // unique.
            if (model.NuovoItem)
                cmbRegistroIVA.Focus();
            else
            {
                cmbRegistroIVA.IsEnabled = false;
                txtSezionale.IsEnabled = false;
                txtDescrizione.Focus();
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbRegistroIVA_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ctrRegistro();
        }

        private void cmbTipoCorrispettivi_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ctrTipoCorrispettivi();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Holding Shift skips the check. Marking the event handled keeps focus on the site
            // combo when the site does not match the chosen job.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            if (model.ItemCorrente == null) return;
            if (!model.ctrCantiere(model.ItemCorrente.IdAppaltoCommessa, model.ItemCorrente.IdCantiere)) e.Handled = true;
        }
    }
}
