/*
 * List screen for payment types: it binds to the shared view model and turns button clicks and
 * double-clicks into view-model calls that close the page, start a new record or open the selected
 * one for editing.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TipiIncasso.VVModel;

namespace TipiIncasso
{
    /// <summary>
    /// Logica di interazione per UCTipiIncasso.xaml
    /// </summary>
    public partial class UCTipiIncasso : UserControl
    {
        //************************************
        //Variabili
        //************************************
        TipiIncassoVVM model = null;

        //************************************
        //Startup
        //************************************
        public UCTipiIncasso(TipiIncassoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        #region Gestione pulsanti
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("TipiIncasso");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }
        #endregion

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is passed as it is, so the editing screen works on the list's own
            // object; a double-click with no row selected passes null.
            model.Modifica((Model.Tipiincassi)listView1.SelectedItem);
        }
    }
}
