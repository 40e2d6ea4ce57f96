/*
 * Lists the entries of the shared view-model and forwards its buttons to it. Nuovo calls Aggiungi,
 * a row double-click calls Modifica, and Stampa opens an ElsatixRepo over ElencoModelli using the
 * Modellicontabili.rdlc report. Esci passes the "Modellicontabili" key to
 * InfoGlobali.ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Main;
using Modellicontabili.VVModel;
using Libreria;
using Modellicontabili.Model;

namespace Modellicontabili
{
    /// <summary>
    /// Logica di interazione per UCModellicontabili.xaml
    /// </summary>
    public partial class UCModellicontabili : UserControl
    {
        ModellicontabiliVVM model = null;

        public UCModellicontabili(ModellicontabiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Modellicontabili");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            ElsatixRepo repo = new ElsatixRepo(model.ElencoModelli, "Modellicontabili.rdlc");
            repo.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
            
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // When no row is selected, the cast yields null, and that null is what Modifica
            // receives.
            model.Modifica((Modellicontabili.Model.Modellicontabili)listView1.SelectedItem);
        }
    }
}
