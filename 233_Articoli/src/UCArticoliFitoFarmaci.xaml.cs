/*
 * Binds this panel to a shared ArticoliVVM through the model-taking constructor. On load it
 * reports the panel height to the model and puts focus in the registration-number box. The exit
 * button hands control back to the model's EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliFitoFarmaci.xaml
    /// </summary>
    public partial class UCArticoliFitoFarmaci : UserControl
    {
        #region Variabili_e_Proprietà

        private VVModel.ArticoliVVM model = null;

        #endregion

        #region Costruttore

        public UCArticoliFitoFarmaci()
        {
        }

        public UCArticoliFitoFarmaci(VVModel.ArticoliVVM model)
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
            txtNumeroRegistrazione.Focus();
        }

        #endregion

        #region Click

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        #endregion
    }
}
