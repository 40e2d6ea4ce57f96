/*
 * A list view that forwards each user action to a shared FasceScontoVVM. The constructor builds
 * the visual tree, binds the model as DataContext and registers itself on the model's UCFS
 * property, so the model can reach this control. The button and double-click handlers only call
 * model methods; the exit button closes the page through a global helper.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace FasceSconto
{
    /// <summary>
    /// Logica di interazione per UCFasceSconto.xaml
    /// </summary>
    public partial class UCFasceSconto : UserControl
    {
        VVModel.FasceScontoVVM model = null;

        public UCFasceSconto(VVModel.FasceScontoVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = this.model;

            this.model.UCFS = this;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {


        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by bridator key "FasceSconto", which must match the name the page is
            // registered under.
            Libreria.InfoGlobali.ChiudiPagina("FasceSconto");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.Stampa();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            this.model.Aggiungi();
        }

        /// <summary>
        /// A double-click on an empty part of the list leaves SelectedItem null, so nothing is sent
        /// to Modifica.
        /// </summary>
        private void lstListiniVendita_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.lstListiniVendita.SelectedItem == null) return;

            this.model.Modifica(this.lstListiniVendita.SelectedItem);
        }

        private void btnVaia_Click(object sender, RoutedEventArgs e)
        {
            this.model.Vaia();
        }
    }
}
