/*
 * Code-behind for the page that publishes updates, bound to ContrattiVVM and opened from the
 * export page. A double-click on a contract loads the effective dates that can be published for
 * it. Ticking a checkbox refreshes the update text. Buttons publish the current update, publish
 * everything, or publish a chosen file with a description. Leaving the page clears the selection
 * state held in the shared model.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Contratti.VVModel;
using Contratti.Model;
using Libreria;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCNuovaPubblicazione.xaml
    /// </summary>
    public partial class UCNuovaPubblicazione : UserControl
    {
        private ContrattiVVM model;
        public UCNuovaPubblicazione()
        {
        }

        public UCNuovaPubblicazione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Contratti.Model.Contratti c= listView1.SelectedItem as Contratti.Model.Contratti;
            if(c ==null) return;
            // Only the contract's Id is passed, and the model fills the list of dates from it.
            model.CaricaDecorrenzeDaPubblicare(c.Id);
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            CheckBox cb = sender as CheckBox;
            if (cb == null) return;
            // Any checkbox using this handler triggers the refresh, and only its Checked event is
            // handled here.
            model.AggiornaInfoUpdate();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
            // On exit the selected contract, bridator effective dates and the text are cleared, so the
            // next opening starts empty.
            model.DecorrenzePubblicabili = null;
            model.ContrattoPubblicabile = null;
            model.TextInfoUpdate = string.Empty;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.PubblicaAggiornamento();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.PubblicaTutti();
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            // First() needs SceltaFile to return at least one element, and only that first file is
            // used, while an empty or null name stops the upload.
            string file = Varie.SceltaFile().First();
            if (!string.IsNullOrEmpty(file))
            {
                Controlli.InputBox input = new Controlli.InputBox("Descrizione file", Controlli.TipoTexbox.AlfaNumerico, 150);
                // ShowDialog blocks until the input box closes, so ValoreStringa is read only
                // after the user has finished.
                input.ShowDialog();

                // An empty description cancels the upload after the file has already been chosen.
                if (!string.IsNullOrEmpty(input.ValoreStringa))
                {
                    model.PubblicaFile(file, input.ValoreStringa);
                }
            }
        }
    }
}
