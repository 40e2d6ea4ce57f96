/*
 * Code-behind for a panel that lists the Destinazioni of the model's current item, bound to the
 * shared ClientiFornitoriVVM, which gets a reference back through UCD. The nested control
 * UCAnagraficaPgr edits AnagraficaCorrente, a clone of the chosen destination's
 * AnagraficaDestinazione. Changes to the nested control's DataContext are copied back to the
 * model. The constructor loads the list and preselects its first row. New, selection and
 * double-click replace both current objects and enable the nested control; merging is left to the
 * model.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using ClientiFornitori.VVModel;
using System.Windows;
using System.Windows.Controls;
using ClientiFornitori.Model;
using Libreria;
using Controlli;
using System.Windows.Input;
using GestioneAnagrafica;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDestinazioni.xaml
    /// </summary>
    public partial class UCClientiFornitoriDestinazioni : UserControl
    {
        private ClientiFornitoriVVM? model = null;

        public UCClientiFornitoriDestinazioni()
        {
        }

        public UCClientiFornitoriDestinazioni(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;

            //default opzioni combo
            this.DataContext = this.model;
            // Both current objects start empty so the bindings have targets even when the list is
            // empty. In that case the nested control stays disabled, since swInputDestinazione
            // remains false.
            model.GetDestinazioni();
            model.DestinazioneCorrente = new ClientiFornitori.Model.Clifordestinazioni();
            model.AnagraficaCorrente = new GestioneAnagrafica.Model.Anagrafica();
            UCAnagraficaPgr.CmbComuneLegale.ItemsSource = model.ListaComuni;
            UCAnagraficaPgr.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
            model.swInputDestinazione = false;
            if (model.ListaDestinazioni.Count > 0)
            {
                model.DestinazioneCorrente = model.ListaDestinazioni[0];
                // The registry data is cloned through ZENRELORModel and cast with as, so a clone
                // that is not an Anagrafica yields null.
                model.AnagraficaCorrente = ((ZENRELORModel)model.DestinazioneCorrente.AnagraficaDestinazione).Clone() as Anagrafica;
                model.swInputDestinazione = true;
            }
            UCAnagraficaPgr.DataContext = model.AnagraficaCorrente;
            UCAnagraficaPgr.CmbTipoindirizzo.ItemsSource = model.ListaTipiIndirizzi;
            // The handler is attached after the first DataContext assignment, so that one is not
            // routed back. Later assignments in this class trigger it and store the same object
            // again.
            UCAnagraficaPgr.DataContextChanged += UCAnagrafica_DataContextChanged;
            model.AbilitazioneCommandDestinazioni();
            UCAnagraficaPgr.IsEnabled = model.swInputDestinazione;
            model.UCD = this;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            model.AnagraficaCorrente = (Anagrafica)UCAnagraficaPgr.DataContext;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            UCAnagraficaPgr.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.DestinazioneCorrente = new ClientiFornitori.Model.Clifordestinazioni();
            // The new destination is linked to the current item by Id. It gets an empty registry
            // record whose TipoSoggetto is "05".
            model.DestinazioneCorrente.IdClifor = model.ItemCorrente.Id;
            model.DestinazioneCorrente.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
            model.DestinazioneCorrente.AnagraficaDestinazione.TipoSoggetto = "05";
            //gestione nuovo record
            model.NuovoItem = true;
            // As in the constructor, the nested control edits a clone, so its edits do not reach
            // AnagraficaDestinazione directly.
            model.AnagraficaCorrente = ((ZENRELORModel)model.DestinazioneCorrente.AnagraficaDestinazione).Clone() as Anagrafica;
            UCAnagraficaPgr.DataContext = model.AnagraficaCorrente;
            UCAnagraficaPgr.TxtRagionprinevane.Focus();
            model.swInputDestinazione = true;
            UCAnagraficaPgr.IsEnabled = model.swInputDestinazione;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            SceltaDestinazione(listView1);
        }

        /// <summary>
        /// Does nothing when no row is selected. Otherwise both the destination and bridator registry
        /// data are cloned, so editing does not change the row in the list.
        /// </summary>
        private void SceltaDestinazione(Controlli.ListView listView1)
        {
            if (listView1.SelectedItem != null)
            {
                model.DestinazioneCorrente = ((ClientiFornitori.Model.Clifordestinazioni)listView1.SelectedItem).Clone() as ClientiFornitori.Model.Clifordestinazioni;
                model.AnagraficaCorrente = ((ZENRELORModel)model.DestinazioneCorrente.AnagraficaDestinazione).Clone() as Anagrafica;
                UCAnagraficaPgr.DataContext = model.AnagraficaCorrente;
                model.swInputDestinazione = true;
                UCAnagraficaPgr.IsEnabled = model.swInputDestinazione;
            }
        }

        /// <summary>
        /// Selection change and double-click both run SceltaDestinazione, so a single click already
        /// loads the row for editing.
        /// </summary>
        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            SceltaDestinazione(listView1);
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.AccorpaDestinazione();
        }
    }
}
