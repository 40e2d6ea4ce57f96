/*
 * Shows the list of causali bound to the shared view model and hands each user action to that
 * model: new, edit on double-click, print, and close the page.
 */
using Causalicontabili.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Main;
using Causalicontabili.Model;

namespace Causalicontabili
{
    /// <summary>
    /// Logica di interazione per UCCausalicontabili.xaml
    /// </summary>
    public partial class UCCausalicontabili : UserControl
    {
        CausalicontabiliVVM model = null;

        public UCCausalicontabili(CausalicontabiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator name, not just this control.
            Libreria.InfoGlobali.ChiudiPagina("Causalicontabili");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Gives ElsatixRepo the view model's ElencoCausali together with the report file name.
            // ShowDialog makes the window modal, so this handler waits until the window is closed.
            ElsatixRepo d = new ElsatixRepo(model.ElencoCausali, "Causalicontabili.rdlc");
            d.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is cast to the model type before it is passed to Modifica, which
            // edits that item.
            model.Modifica((Causalicontabili.Model.Causalicontabili)listView1.SelectedItem);
        }
    }
}
