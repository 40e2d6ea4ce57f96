/*
 * Acts as the main control of the INAIL self-assessment screen: it forwards each button, list
 * double-click and tab change to the AutoliquidazioneInailVVM view-model it receives, and keeps no
 * state of its own besides that reference. Page1 builds the control, pushes it onto the
 * view-model's ListaUC stack and shows it. Double-clicking a row in one of the three lists passes
 * the selected item to the matching Modifica method on the view-model. Switching to the
 * "Riepilogo" tab clears both summary lists and recalculates them. The TXT export runs only after
 * the user confirms it.
 */
using AutoliquidazioneInail.DataAccess;
using AutoliquidazioneInail.Model;
using AutoliquidazioneInail.VVModel;
using Controlli;
using Gestione_Paghe.DataAccess;
using Libreria;
using LibreriaMsg;
using Microsoft.CodeAnalysis;
using Microsoft.Win32;
using System.Collections.ObjectModel;
using System.Printing;
using System.Windows;
using System.Windows.Automation.Peers;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Threading;


namespace AutoliquidazioneInail
{
    /// <summary>
    /// Viene visualizza la prima page con pulsanti per le varie funzionalità
    /// </summary>
    public partial class UCAutoliquidazioneInail : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInail()
        {
            // This constructor leaves model null and DataContext unset, and every handler below
            // dereferences model, so only the constructor that takes the view-model gives a
            // working control.
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInail(AutoliquidazioneInailVVM model)
        {
            InitializeComponent();
            this.model = model; ;
            // Setting DataContext to the same view-model the handlers call keeps the XAML bindings
            // and the click actions on one shared state.
            DataContext = model;

        }

        /// <summary>
        /// Chiude questa pagina
        /// </summary>
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // The page to close is identified by this string key.
            InfoGlobali.ChiudiPagina("AutoliquidazioneInail");

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null; this check keeps that case
            // away from the view-model.
            if (listView1.SelectedItem != null)
                model.ModificaPosizioneDipendenti(listView1.SelectedItem as Aziendeinailposizioni);
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem != null)
                model.ModificaPosizioneArtigiani(listView2.SelectedItem as Aziendeinailartigiani);
        }

        private void listView3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView3.SelectedItem != null)
                model.ModificaPosizioneContributi(listView3.SelectedItem as Aziendeinailcontributi);
        }

        void CambioPannello(object sender, SelectionChangedEventArgs e)
        {
            // The tab is recognised by bridator header text, so renaming the "Riepilogo" header stops
            // the summary from being rebuilt.
            if ((tabControl1.SelectedItem as TabItem) is TabItem selected)
                if (selected.Header.ToString() == "Riepilogo")
                {
                    // Both collections are replaced with empty ones before CalcolaRiepilogo runs,
                    // so the summary is rebuilt each time this tab is selected. The
                    // CalcoloRiepilogo button handler below recalculates without resetting them.
                    model.ListaCalcoli = new ObservableCollection<Riepilogo>();
                    model.ListaF24 = new ObservableCollection<RiepilogoF24>();
                    model.CalcolaRiepilogo();
                }
        }
        void Button_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRiepilogo();
        }
        void CalcoloRiepilogo(object sender, RoutedEventArgs e)
        {
            model.CalcolaRiepilogo();
        }

        void File_Click(object sender, RoutedEventArgs e)
        {
            model.FileTelematico();
        }

        void Filetxt_Click(object sender, MouseButtonEventArgs e)
        {
            // The default button is No, and only a Yes answer calls FileTelematico(true).
            // File_Click calls the same method without the argument.
            if (System.Windows.MessageBox.Show("Sei sicuro di voler creare il file in formato TXT anzichè del nuovo formato JSON?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.No)
                model.FileTelematico(true);
        }

        void Moduli_Click(object sender, RoutedEventArgs e)
        {
            model.CreaModelli();
        }
        void Comunicazioni_Click(object sender, RoutedEventArgs e)
        {
            model.StampaComunicazioni(0);
        }
        void Cambiotariffa_Click(object sender, RoutedEventArgs e)
        {
            model.CambioTariffa();
        }

        void RicalcoloRata(object sender, RoutedEventArgs e)
        {
            model.RicalcoloRata();
        }

        void StampaCalcolo(object sender, RoutedEventArgs e)
        {
            model.StampaCalcolo();
        }

        void ControlloCalcolo(object sender, RoutedEventArgs e)
        {
            model.ControlloCalcolo();
        }
    }
}
