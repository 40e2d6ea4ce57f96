/*
 * Code-behind for a sector screen bound to the shared HouseKeepingVVM, with two groups of
 * handlers: resource periods and waiter periods. Each handler passes a user action to a view-model
 * method. For resource periods, the handlers also switch the Duplica, Aggiorna, Cancella and
 * Rilascia buttons to match the editing state. Resources are handed to the view model for adding
 * from listViewr2 or for removal from listViewr3, by button or by double-click, but only while a
 * current period exists. The handlers use model without checking it, so they rely on the
 * constructor that takes the view model.
 */
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace HouseKeeping
{
    public partial class UCHouseKeepingSettore : UserControl
    {
        /// <summary>
        /// Set only by the second constructor; every handler below assumes it is non-null.
        /// </summary>
        HouseKeepingVVM model = null;

        public UCHouseKeepingSettore()
        {
            InitializeComponent();
        }

        public UCHouseKeepingSettore(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Appends to the title text set in XAML: a space followed by the current table's
            // description.
            tbtTitolo.Text += " " + model.TabellaCorrente.Descrizione;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The control starts with no period being edited: all four period buttons are off and
            // the view model releases any current period, the same state the Rilascia button
            // restores.
            btnDuplicaPeriodoRisorse.IsEnabled = false;
            btnAggiornaPeriodoRisorse.IsEnabled = false;
            btnCancellaPeriodoRisorse.IsEnabled = false;
            btnRilasciaPeriodoRisorse.IsEnabled = false;
            model.RilasciaPeriodoRisorse();
        }

        //Settori - Periodi risorse

        private void listViewr1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewr1.SelectedItem == null) return;
            // The double-clicked row is handed to the view model as
            // PeriodoSettoriRisorsePrecedente, editing starts, and then all four buttons are
            // enabled.
            model.PeriodoSettoriRisorsePrecedente = listViewr1.SelectedItem as Housekeepingsettoririsorse;
            model.ModificaPeriodoRisorse();
            btnDuplicaPeriodoRisorse.IsEnabled = true;
            btnAggiornaPeriodoRisorse.IsEnabled = true;
            btnCancellaPeriodoRisorse.IsEnabled = true;
            btnRilasciaPeriodoRisorse.IsEnabled = true;
        }

        private void btnNuovoPeriodoRisorse_Click(object sender, RoutedEventArgs e)
        {
            // A new period cannot be duplicated yet, so Duplica stays off while the other three
            // buttons are on; focus then goes to the start date.
            btnDuplicaPeriodoRisorse.IsEnabled = false;
            btnAggiornaPeriodoRisorse.IsEnabled = true;
            btnCancellaPeriodoRisorse.IsEnabled = true;
            btnRilasciaPeriodoRisorse.IsEnabled = true;
            model.NuovoPeriodoRisorse();
            txtDataInizio.Focus();
        }

        private void btnDuplicaPeriodoRisorse_Click(object sender, RoutedEventArgs e)
        {
            // Only Rilascia keeps its prior state here, so after a duplicate the user can release
            // but cannot update, delete or duplicate again until the next double-click on a row.
            btnAggiornaPeriodoRisorse.IsEnabled = false;
            btnCancellaPeriodoRisorse.IsEnabled = false;
            btnDuplicaPeriodoRisorse.IsEnabled = false;
            model.DuplicaPeriodoRisorse();
            txtDataInizio.Focus();
        }

        private void btnAggiornaPeriodoRisorse_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaPeriodoRisorse();
        }

        private void btnCancellaPeriodoRisorse_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaPeriodoRisorse();
        }

        private void btnRilasciaPeriodoRisorse_Click(object sender, RoutedEventArgs e)
        {
            btnDuplicaPeriodoRisorse.IsEnabled = false;
            btnAggiornaPeriodoRisorse.IsEnabled = false;
            btnCancellaPeriodoRisorse.IsEnabled = false;
            btnRilasciaPeriodoRisorse.IsEnabled = false;
            model.RilasciaPeriodoRisorse();
        }

        private void btnAggiungiRisorse_Click(object sender, RoutedEventArgs e)
        {
            // Nothing is added unless a period is being edited.
            if (model.PeriodoSettoriRisorseCorrente == null) return;
            if (listViewr2.SelectedItems == null) return;
            // The selection is copied first so that the loop calling the view model does not
            // enumerate SelectedItems while those calls may change the bound lists or the
            // selection.
            ObservableCollection<Risorse> lista = new ObservableCollection<Risorse>();
            foreach (object item in listViewr2.SelectedItems)
                lista.Add(item as Risorse);
            foreach (Risorse elemento in lista)
                model.AggiungiSettoriRisorse(elemento);
        }

        private void btnEliminaRisorse_Click(object sender, RoutedEventArgs e)
        {
            if (model.PeriodoSettoriRisorseCorrente == null) return;
            if (listViewr3.SelectedItems == null) return;
            // This uses the same copy-then-act pattern as the add handler, here removing each
            // selected assigned resource.
            ObservableCollection<Housekeepingsettoririsorse> lista = new ObservableCollection<Housekeepingsettoririsorse>();
            foreach (object item in listViewr3.SelectedItems)
                lista.Add(item as Housekeepingsettoririsorse);
            foreach (Housekeepingsettoririsorse elemento in lista)
                model.EliminaSettoriRisorse(elemento);
        }

        private void listViewr2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Single-item form of the add button: a double-click adds just the clicked resource.
            if (model.PeriodoSettoriRisorseCorrente == null) return;
            if (listViewr2.SelectedItem == null) return;
            model.AggiungiSettoriRisorse(listViewr2.SelectedItem as Risorse);
        }

        private void listViewr3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.PeriodoSettoriRisorseCorrente == null) return;
            if (listViewr3.SelectedItem == null) return;
            model.EliminaSettoriRisorse(listViewr3.SelectedItem as Housekeepingsettoririsorse);
        }

        private void btnCaricaRisorse_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaRisorseSelezionabili();
        }

        private void btnSalvaRisorse_Click(object sender, RoutedEventArgs e)
        {
            if (model.PeriodoSettoriRisorseCorrente == null) return;
            model.SalvaSettoriRisorse();
        }

        //Settori - Periodi cameriere

        private void listViewc1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewc1.SelectedItem == null) return;
            // Unlike the resource list, this sets the current waiter period rather than a previous
            // one, and it changes no button states.
            model.SettoriCameriereCorrente = listViewc1.SelectedItem as Housekeepingsettoricameriere;
            model.ModificaSettoriCameriere();
            txtDataInizioc.Focus();
        }

        private void TabControl_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also bubbles up from the ListViews inside the tabs, so data is
            // reloaded only when the tab index really differs from the one stored in the view
            // model.
            if (tcPrincipale.SelectedIndex != model.TabItemSelezionato)
            {
                model.TabItemSelezionato = tcPrincipale.SelectedIndex;
                model.CaricaDatiSettore();
            }
        }

        private void btnNuovoSettoriCameriere_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoSettoriCameriere();
            txtDataInizioc.Focus();
        }

        private void btnAggiornaSettoriCameriere_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaSettoriCameriere();
        }

        private void btnCancellaSettoriCameriere_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaSettoriCameriere();
        }
    }
}
