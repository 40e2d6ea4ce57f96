/*
 * Code-behind for the profiles page, forwarding each action to the shared BilancioCEEVVM: adding,
 * importing and editing profiles, switching prospetti on or off together, and saving a note.
 * Editing passes the list view's selected item as a Profilini. A selection handler on txtDocumento
 * reads the selected font family.
 */
using BilancioCEE.Model;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProfili.xaml
    /// </summary>
    public partial class UCBilancioCEEProfili : UserControl
    {
        #region definizione Variabili

        VVModel.BilancioCEEVVM model = null;

        /// <summary>
        /// Starts at (-1000, -1000), well outside any visible area.
        /// </summary>
        public Point posizionemouse = new Point(-1000, -1000);
        public UCBilancioCEEProfili()
        {
        }
        /// <summary>
        /// This view is registered on the model as UCBLPR, and the model is used for both bridator
        /// bindings and bridator actions.
        /// </summary>
        public UCBilancioCEEProfili(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCBLPR = this;
        }

        //UserControl_Loaded
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        #endregion
        #region ---------------------Bottoni Funzioni---------------------
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPage();
        }

        private void btnNuovoProfilo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiProfilo();
        }

        //listView1_MouseDoubleClick
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with nothing selected passes null; an item of another type makes the
            // cast throw.
            model.ModificaProfilo((Profilini)listView1.SelectedItem);
        }



        private void btnTuttiProspetti(object sender, RoutedEventArgs e)
        {
            // Passes true here and false in the next handler, so one model method serves both
            // buttons.
            model.AttivaDisattivaProspetti(true);
        }

        private void btnNessunProspetto(object sender, RoutedEventArgs e)
        {
            model.AttivaDisattivaProspetti(false);
        }

        private void btnAggiornaNota_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaNota();
        }

        private void btnImportaprofilo_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaProfilo();
        }
        #endregion

        #region Classe Scrittura
        private void CambiaSelezione(object sender, RoutedEventArgs e)
        {
            TextRange textRange = new TextRange(
               txtDocumento.Selection.Start,
               txtDocumento.Selection.End);
            // Yields null when the selection mixes fonts, since GetPropertyValue then returns
            // DependencyProperty.UnsetValue.
            var fontFamily = textRange.GetPropertyValue(FlowDocument.FontFamilyProperty) as FontFamily;
        }


        #endregion

    }
}
