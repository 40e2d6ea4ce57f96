/*
 * Edit panel for INAIL contributions, bound to the shared AziendeVVM. The only code-behind work
 * happens on load: the control's Height goes to AltezzaPannello and keyboard focus moves to
 * txtSigla.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.Model;
using Aziende.VVModel;
using Libreria;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailContributi.xaml
    /// </summary>
    public partial class UCAziendeInailContributi : UserControl
    {
        #region DICHIARAZIONI

        AziendeVVM model = null;

        #endregion

        #region COSTRUTTORI

        public UCAziendeInailContributi()
        {
            InitializeComponent();
        }

        public UCAziendeInailContributi(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion

        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;

            // Putting focus on txtSigla lets typing start in that field as soon as the panel
            // loads.
            txtSigla.Focus();
        }
        #endregion

    }
}
