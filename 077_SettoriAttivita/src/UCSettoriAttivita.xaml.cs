/*
 * Shows the list of activity sectors bound to a shared SettoriAttivitaVVM and turns its clicks and
 * double-clicks into calls on that model. Closing passes the namespace to
 * InfoGlobali.ChiudiPagina, printing hands the model's list to a report dialog, and adding or
 * editing is left to the model.
 */
using Libreria;
using Main;
using SettoriAttivita.Model;
using SettoriAttivita.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace SettoriAttivita
{
    /// <summary>
    /// Logica di interazione per UCSettoriAttivita.xaml
    /// </summary>
    public partial class UCSettoriAttivita : UserControl
    {
        private SettoriAttivitaVVM model = null;

        public UCSettoriAttivita(SettoriAttivitaVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina(this.GetType().Namespace);
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report is built from the namespace, the model's ListaSettoriAttivita collection
            // and the report file name, and is shown modally.
            ElsatixRepo stampa = new ElsatixRepo(this.GetType().Namespace, model.ListaSettoriAttivita, "SettoriAttivita.rdlc");
            stampa.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast directly, so the model receives whichever row is selected, or
            // null if none is.
            model.Modifica((Settoriattivita)listView1.SelectedItem);
        }
    }
}
