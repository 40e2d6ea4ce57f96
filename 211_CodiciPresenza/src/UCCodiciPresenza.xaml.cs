/*
 * Shows the list of attendance codes bound to the shared view model and turns clicks into view
 * model calls. New opens the edit control with a blank record, a double-click opens it with the
 * selected record, and print passes the current list to a report window.
 */
using CodiciPresenza.DataAccess;
using CodiciPresenza.Model;
using CodiciPresenza.VVModel;
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CodiciPresenza
{
    /// <summary>
    /// Logica di interazione per UCCodiciPresenza.xaml
    /// </summary>
    public partial class UCCodiciPresenza : UserControl
    {
        CodiciPresenzaVVM model = null;
        public UCCodiciPresenza(CodiciPresenzaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Closes the whole page by bridator name, not just this control.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("CodiciPresenza");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report gets the view model's current list, which EsciPageGestione replaces after
            // each save or delete.
            ElsatixRepo win = new ElsatixRepo(model.ListaCodiciPresenza,
                                                    "CodiciPresenza.rdlc");
            win.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }


        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.Modifica((Model.CodiciPresenza)this.listView1.SelectedItem);
        }
    }
}
