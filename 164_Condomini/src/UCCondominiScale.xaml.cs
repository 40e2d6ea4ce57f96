/*
 * Code-behind for a user control that edits Condominiscale records through a shared CondominiVVM,
 * which is also its binding source. Button clicks and list double-clicks become calls on that
 * model. The parameterless constructor leaves the model null, so the handlers work only on a
 * control built with the model-taking constructor.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// Logica di interazione per UCCondominiScale.xaml
    /// </summary>
    public partial class UCCondominiScale : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiScale()
        {
            InitializeComponent();
        }
        public UCCondominiScale(CondominiVVM model)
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
            // Nothing selected means nothing to edit; otherwise the selected row goes to the
            // model.
            if (listView1.SelectedItem == null) return;
            Condominiscale c = (Condominiscale)listView1.SelectedItem;
            model.ModificaScale(c);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiScale();
            // Focus moves to the code field so the new entry can be typed at once.
            txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Update and delete run only when the model holds a current record.
            if (model.ScalaCorrente != null)
                model.AggiornaScale();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.ScalaCorrente != null)
                model.CancellaScale();
        }
    }
}
