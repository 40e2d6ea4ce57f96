/*
 * Hosts the main screen of the StampaRitardi page: the control binds to the shared view model and
 * registers itself on it as UCST. It hands the save-text button to the model and closes the whole
 * page through InfoGlobali on exit.
 */
using Libreria;

using StampaRitardi.DataAccess;
using StampaRitardi.VVModel;

using System.Windows;
using System.Windows.Controls;

namespace StampaRitardi
{
    /// <summary>
    /// Logica di interazione per UCStampaRitardi.xaml
    /// </summary>
    public partial class UCStampaRitardi : UserControl
    {
        #region variabili

        private StampaRitardiVVM model = null;

        #endregion variabili

        public UCStampaRitardi(StampaRitardiVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Gives the model a reference back to this control, so code holding only the model can
            // reach it.
            model.UCST = this;
        }

        #region event delegates

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("StampaRitardi");
        }

        private void btnAggiornaTesto_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaTestoLettera();
        }

        #endregion event delegates

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focusing in Loaded rather than the constructor ensures the date box is part of the
            // live visual tree.
            txtDallaData.Focus();
        }
    }
}
