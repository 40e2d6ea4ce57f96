/*
 * Main list control: it binds to the shared view model and passes its buttons to model methods. It
 * takes its context menu from the model and rebuilds it each time it opens. Opening the menu stops
 * the model's timer and records the selected Assistenza as the current request. Closing empties
 * the menu and reloads requests only if the model allows the timer again. Unloading the control
 * cancels the timer.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneInterventi.VVModel;
using GestioneInterventi.Model;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per UCGestioneInterventi.xaml
    /// </summary>
    /// 
    public partial class UCGestioneInterventi : UserControl
    {
        GestioneInterventiVVM model = null;
        /// <summary>
        /// Holds the menu attached to listView1; popupMenu_Opened replaces it with a fresh one from
        /// CreaPopup.
        /// </summary>
        ContextMenu popupMenu;

        public UCGestioneInterventi()
        {
            InitializeComponent();
        }

        public UCGestioneInterventi(GestioneInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Gestione Popup

            popupMenu = model.popupMenu;
            listView1.ContextMenu = popupMenu;
            // The Opened and Closed handlers are attached once, to the menu object held at
            // construction time.
            popupMenu.Opened += popupMenu_Opened;
            popupMenu.Closed += popupMenu_Closed;
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaRichieste();
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("GestioneInterventi");
        }

        void popupMenu_Closed(object sender, RoutedEventArgs e)
        {
            // Clears the items so nothing from the last opening stays in the menu.
            popupMenu.Items.Clear();
            
            // Requests reload only when the model reports TimerAttivabile; otherwise the list
            // stays as it was while the menu was open.
            if(model.TimerAttivabile)
                model.CaricaRichieste();
        }

        void popupMenu_Opened(object sender, RoutedEventArgs e)
        {
            // The timer is stopped first, for as long as the menu is in use; popupMenu_Closed then
            // decides whether to reload.
            model.FermaTimer();
            // With no selection, RichiestaCorrente keeps its last value, which
            // listView1_SelectionChanged has set to null.
            if (listView1.SelectedItem != null)
            {
                // The `as` cast gives null when the selected row is not an Assistenza.
                model.RichiestaCorrente = listView1.SelectedItem as Assistenza;
            }
            // The menu is rebuilt on every opening and reassigned to the list, so bridator items always
            // reflect the request just selected.
            popupMenu = model.CreaPopup(false);
            listView1.ContextMenu = popupMenu;
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A new selection drops the current request and bridator interventions, so nothing from the
            // previous row stays shown.
            model.RichiestaCorrente = null;
            model.ListaInterventi.Clear();
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            model.CancellaTimer();
        }

        /// <summary>
        /// A double-click on the load button calls CambiaLicenza as well as the normal click
        /// handling.
        /// </summary>
        private void btnCarica_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.CambiaLicenza();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// A right-button press calls SbloccaRichieste, separate from the button's normal click.
        /// </summary>
        private void Button_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.SbloccaRichieste();
        }
    }
}
