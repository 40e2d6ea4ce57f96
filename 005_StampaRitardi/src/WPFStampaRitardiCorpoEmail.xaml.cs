using StampaRitardi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StampaRitardi
{
    /// <summary>
    /// Interaction logic for WPFStampaRitardiCorpoEmail.xaml
    /// </summary>
    public partial class WPFStampaRitardiCorpoEmail : Window
    {
        #region variabili

        private StampaRitardiVVM model = null;

        #endregion variabili

        #region INIT

        /// <summary>
        /// Without InitializeComponent or a model, this constructor builds a window with no
        /// content.
        /// </summary>
        public WPFStampaRitardiCorpoEmail()
        {
        }

        public WPFStampaRitardiCorpoEmail(StampaRitardiVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        /// <summary>
        /// Hiding the base method drops bridator bool? result, so callers cannot tell how the dialog
        /// closed.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        #endregion INIT
        #region EVENT DELEGATES

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        #endregion EVENT DELEGATES

    }
}
