/*
 * Code-behind for the technician categories editor, bound to the same TecniciVVM as the list so
 * category changes land in shared state. New, update, delete and exit all delegate to the
 * view-model, and the code field gets focus whenever editing starts.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tecnici.DataAccess;
using Tecnici.Model;
using Tecnici.VVModel;

namespace Tecnici
{
    /// <summary>
    /// Logica di interazione per UCTecniciCategorie.xaml
    /// </summary>
    public partial class UCTecniciCategorie : UserControl
    {
        TecniciVVM model = null;
        public UCTecniciCategorie(TecniciVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        /// <summary>
        /// Leaves model null, so the handlers below, which all call model, only work on instances
        /// built with the other constructor.
        /// </summary>
        public UCTecniciCategorie()
        {
            InitializeComponent();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaCategoria();
            txtCodice.Focus();
        }

        private void AggiornaCategoria_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCategoria();

        }

        private void CancellaCategoria_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCategoria();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Stops a double-click on empty space from reaching ModificaCategoria, and leaves the
            // focus where it is.
            if (listView1.SelectedItem == null) return;
            model.ModificaCategoria(listView1.SelectedItem as Tecnici.Model.Tecnicicategorie);
            txtCodice.Focus();
        }
    }
}
