/*
 * Code-behind for a user control that edits Condominitabelle records through a shared
 * CondominiVVM, which is also its binding source. Button clicks and list double-clicks become
 * calls on that model. The parameterless constructor leaves the model null, so every handler
 * depends on the control being built with the model-taking constructor.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// Logica di interazione per UCCondominiTabelle.xaml
    /// </summary>
    public partial class UCCondominiTabelle : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiTabelle()
        {
            InitializeComponent();
        }
        public UCCondominiTabelle(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.MenuIniziale();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no selected row is ignored; otherwise that row is passed to the
            // model.
            if (listView1.SelectedItem == null) return;
            Condominitabelle c = (Condominitabelle)listView1.SelectedItem;
            model.ModificaTabelle(c);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTabelle();
            // Focus moves to the code box so the new record can be filled in at once.
            txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Without a current record in the model, update and delete do nothing.
            if (model.TabellaCorrente != null)
                model.AggiornaTabelle();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.TabellaCorrente != null)
                model.CancellaTabelle();
        }
    }
}
