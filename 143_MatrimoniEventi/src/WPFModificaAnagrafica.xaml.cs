/*
 * Opens an edit window for one Anagrafica. The constructor fills the lookup lists of the embedded
 * AnagraficaPF control and then binds the window to the given record. The button handler saves
 * that same record through GestioneAnagraficaProvider.PutAnagrafica and closes the window.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Linq;
using System.Windows;

namespace MatrimoniEventi
{

    /// <summary>
    /// Logica di interazione per WPFModificaAnagrafica.xaml
    /// </summary>
    public partial class WPFModificaAnagrafica : Window
    {

        private Anagrafica anagrafica;

        public WPFModificaAnagrafica(Anagrafica anagrafica)
        {
            InitializeComponent();
            // This is the same instance that becomes DataContext, so the save sends whatever the
            // bindings changed.
            this.anagrafica = anagrafica;

            AnagraficaPF.CmbSesso.ItemsSource = GestoreTabelle.GetTabelle("SESSO");
            AnagraficaPF.CmbComuneNascita.ItemsSource  = RicercaComuneProvider.ListaComuniNascita;
            AnagraficaPF.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuni;
            AnagraficaPF.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
            AnagraficaPF.CmbTipoindirizzo.ItemsSource = GestoreTabelle.GetTabelle(8, ValoreNullo.NoEmpty);
            AnagraficaPF.CmbTiposoggetto.ItemsSource = GestoreTabelle.GetTabelle(6);
            // Citizenship choices leave out the nation whose CodiceCatastale is "Z000".
            AnagraficaPF.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni().Where(x => x.CodiceCatastale != "Z000");

            DataContext = anagrafica;

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The save runs before Close, and nothing checks its outcome.
            GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
            this.Close();
        }
    }
}
