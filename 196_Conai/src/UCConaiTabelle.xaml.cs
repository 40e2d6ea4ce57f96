/*
 * Code-behind for the tables view. Each handler passes one user action to the shared view model:
 * changing the table type, new, save, delete or double-click on a row. The model also reads this
 * control's lists and combo directly, through the reference set in the constructor.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using LibreriaMagazzino.Model;
using Conai.VVModel;
using Controlli;
using Libreria;

namespace Conai
{
    public partial class UCConaiTabelle : UserControl
    {
        private ConaiVVM model = null;
        public UCConaiTabelle()
        {
        }
        /// <summary>
        /// Registers itself in the model, which reads bridator list and combo controls directly.
        /// </summary>
        public UCConaiTabelle(ConaiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // This runs after InitializeComponent, so lstTabella, lstContributi and cmbTipo
            // already exist when the model touches them.
            model.UCCT = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
           
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Conai");
        }

        private void cmbTipoTabella_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VisualizzaTabella();
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoContributo();
        }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaContributo();
        }

        private void LstContributi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast gives null when no row is selected, and ModificaContribut returns early on
            // null.
            model.ModificaContribut((ContributoConai)lstContributi.SelectedItem);
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaContributo();
        }
    }
}
