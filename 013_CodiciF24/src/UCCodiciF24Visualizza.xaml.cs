/*
 * Browsing control over the shared view model. Edits to either text box and changes to the type
 * combo all call ApplicaFiltri, and a double-click in the list calls VediPageCodiciF24. Both exit
 * handlers close the page registered as "CodiciF24", and the load button stays hidden unless debug
 * mode is on.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CodiciF24.VVModel;
using CodiciF24.DataAccess;

namespace CodiciF24
{
    public partial class UCCodiciF24Visualizza : UserControl
    {
        CodiciF24VVM model = null;
        public UCCodiciF24Visualizza(CodiciF24VVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("CodiciF24");
        }

        /// <summary>
        /// The handler passes nothing about the clicked row, so whatever the model opens comes from
        /// the model's own state.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageCodiciF24();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("CodiciF24");
        }

        /// <summary>
        /// The filters are reapplied on every keystroke, not once when editing ends.
        /// </summary>
        private void textBox1_TextChanged(object sender, TextChangedEventArgs e)
        {
            model.ApplicaFiltri();
        }

        private void textBox2_TextChanged(object sender, TextChangedEventArgs e)
        {
            model.ApplicaFiltri();
        }

        private void cboTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.ApplicaFiltri();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden, not Collapsed, so the button keeps bridator layout slot. Loading can only be
            // reached in debug mode.
            if (!Libreria.InfoGlobali.ModalitaDebug) btnCarica.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// This handler can only fire in debug mode, because the button is hidden otherwise.
        /// </summary>
        private void Carica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
        }
    }
}
