/*
 * Lets the user browse an article's price lists held in ArticoliVVM. A mouse click in the list
 * sets the model's current Listino, and the update, delete and usage buttons call the matching
 * model methods, which work on that state. On load the panel reports its height to the model.
 */
using Articoli.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Button = System.Windows.Controls.Button;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliListini.xaml
    /// </summary>
    public partial class UCArticoliListini : UserControl
    {
        ArticoliVVM model = null;
        /// <summary>
        /// Loads no XAML; only the model constructor builds the panel.
        /// </summary>
        public UCArticoliListini()
        {
        }
        public UCArticoliListini(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }
#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        private void SceltaArticolo(object sender, MouseButtonEventArgs e)
        {
            // Explicit cast: an empty selection sets Listino to null, while an item of another
            // type would throw InvalidCastException.
            model.Listino = (Model.Listini)lstArticoliListini.SelectedItem;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Update and delete act on the model's own current state; no list item is passed.
            model.AggiornaListino();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaListino();
        }

        /// <summary>
        /// Each row button carries bridator customer total in Tag; a missing or non-int tag is ignored.
        /// </summary>
        private void btnUtilizzo_Click(object sender, RoutedEventArgs e)
        {

            Button btn = sender as Button;
            if (btn != null)
            {

                int? TotClienti = btn.Tag as int?;
                if (TotClienti != null)
                    model.LeggiListinoClienti(TotClienti);
            }


        }

#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
    }
}
