/*
 * Editing view for deposits to deduct, bound to the same SituazioneAccontiVVM as the main view and
 * opened by ModificaAccontiAScalare. A double click sends a row to the model for a new total, the
 * load button reloads the list for the filter period, and exit goes back through ListaUC.
 */
using GestioneAnagrafica;
using Controlli;
using SituazioneAcconti.Model;
using SituazioneAcconti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;



namespace SituazioneAcconti
{
    /// <summary>
    /// Interaction logic for UCSituazioneAccontiModifica.xaml
    /// </summary>
    public partial class UCSituazioneAccontiModifica : UserControl
    {
        SituazioneAccontiVVM model = null;

       

        public UCSituazioneAccontiModifica()
        {
            InitializeComponent();
        }

        public UCSituazioneAccontiModifica(SituazioneAccontiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model ;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            DatoStampa ListView1SelectedItem = listView1.SelectedItem as DatoStampa;
            // When nothing is selected, or the selected item is not a DatoStampa, the double click
            // has no effect.
            if (ListView1SelectedItem == null) return;


            model.ModificaImportoAcconto(ListView1SelectedItem);
        }

        private void btnCaricaEstinti_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaEstintiPeriodo();
        }

       
    }
}
