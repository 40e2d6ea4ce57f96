/*
 * Edits the hotel settings of the current article and binds to the shared ArticoliVVM. Both on
 * load and whenever cmbTipo loses focus, it recomputes swTipoHotel from htlTipoServizio. Exit is
 * handed back to the model.
 */
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliHotel.xaml
    /// </summary>
    public partial class UCArticoliHotel : UserControl
    {
        #region Variabili_e_Proprietà

        private VVModel.ArticoliVVM model = null;

        #endregion

        #region Costruttore

        public UCArticoliHotel()
        {
        }

        public UCArticoliHotel(VVModel.ArticoliVVM model)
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
            VerificaServizioHotel();
            cmbTipo.Focus();
        }

        #endregion

        #region Click

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipo_LostFocus(object sender, RoutedEventArgs e)
        {
            VerificaServizioHotel();
        }

        #endregion

        /// <summary>
        /// swTipoHotel becomes true only when htlTipoServizio is exactly "S". Any other value sets
        /// it false, including null or a lower-case "s". ItemCorrente must be set, since it is read
        /// directly.
        /// </summary>
        private void VerificaServizioHotel()
        {
            if (model.ItemCorrente.htlTipoServizio == "S") // servizio
                model.swTipoHotel = true;
            else
                model.swTipoHotel = false;
        }
    }
}
