/*
 * Runs the same edit-and-save flow as WPFModificaAnagrafica, on a control with birth and residence
 * comune lists and a hidden record-search button. The record passed in is bound as DataContext and
 * written back with PutAnagrafica when the button is clicked.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Linq;
using System.Windows;

namespace MatrimoniEventi
{

    /// <summary>
    /// Logica di interazione per WPFModificaAnagraficaPF.xaml
    /// </summary>
    public partial class WPFModificaAnagraficaPF : Window
    {

        private Anagrafica anagrafica;

        public WPFModificaAnagraficaPF(Anagrafica anagrafica)
        {
            InitializeComponent();
            this.anagrafica = anagrafica;

            // The button is Hidden rather than Collapsed, so it keeps its layout space.
            AnagraficaPF.BtnRicercaAnagrafica.Visibility = Visibility.Hidden;
            AnagraficaPF.CmbSesso.ItemsSource = GestoreTabelle.GetTabelle("SESSO");
            AnagraficaPF.CmbComuniNascita.ItemsSource  = RicercaComuneProvider.ListaComuniNascita;
            AnagraficaPF.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            AnagraficaPF.CmbTipiIndirizzi.ItemsSource = GestoreTabelle.GetTabelle(8, ValoreNullo.NoEmpty);
            // As in the other edit window, the "Z000" nation is filtered out of the citizenship
            // list.
            AnagraficaPF.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni().Where(x => x.CodiceCatastale != "Z000");

            DataContext = anagrafica;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
            this.Close();
        }
    }
}
