/*
 * Shows stock for articles and binds to the shared ArticoliVVM. On load the panel reports its
 * height. The view button asks the model to fill the stock data. Double-clicking a row passes the
 * selected ListaGiacenze entry to the model, and exit returns to the management page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliGiacenze.xaml
    /// </summary>
    public partial class UCArticoliGiacenze : UserControl
    {
        #region Variabili_e_Proprietà

        private VVModel.ArticoliVVM model = null;

        #endregion

        #region Costruttori

        public UCArticoliGiacenze()
        {
        }

        public UCArticoliGiacenze(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        #endregion

        #region Init

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }

        #endregion

        #region Click

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaGiacenze();
        }

        private void lstArticoliGiacenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // When no row is selected the cast yields null, and that null is passed on to
            // VisualizzaEsistenza unchanged.
            var item = (Model.ListaGiacenze)lstArticoliGiacenze.SelectedItem;
            model.VisualizzaEsistenza(item);
        }
        #endregion
    }
}
