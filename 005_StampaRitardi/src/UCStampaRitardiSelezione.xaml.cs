/*
 * Lets the user choose which customers to print: selecting a list entry, ticking a customer's
 * check box or pressing select or deselect all each forwards to the shared StampaRitardiVVM, which
 * holds the selection state. Only the constructor taking a model calls InitializeComponent and
 * sets the model, so the parameterless one gives no usable control.
 */
using Microsoft.Win32;

using StampaRitardi.VVModel;

using System;
using System.Windows;
using System.Windows.Controls;

namespace StampaRitardi
{
    /// <summary>
    /// Interaction logic for UCStampaRitardiSelezione.xaml
    /// </summary>
    public partial class UCStampaRitardiSelezione : UserControl
    {
        #region variabili

        private StampaRitardiVVM model = null;

        #endregion variabili

        #region INIT

        public UCStampaRitardiSelezione()
        {
        }

        public UCStampaRitardiSelezione(StampaRitardiVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            // The check box stays visible only when LicenzaUso equals "9999"; any other value,
            // null included, hides it while keeping its layout space.
            if (Libreria.InfoGlobali.LicenzaUso != "9999") chkFineAnno.Visibility = Visibility.Hidden;

        }

        #endregion INIT

        #region EVENT DELEGATES

        /// <summary>
        /// pulsanti
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPageGestione();
        }

        #endregion EVENT DELEGATES

        private void lstClienti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Clearing the selection raises this event with a null item, which is not passed to
            // the model.
            if (lstClienti.SelectedItem == null) return;
            model.SelezioneCliente(lstClienti.SelectedItem);
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The email button remains only when the print type is "L"; Collapsed also frees its
            // layout space.
            if (model.TipoStampaStampa != "L") btnEmail.Visibility = Visibility.Collapsed;
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            var ckB = sender as CheckBox;
            // A check box without a tag carries no customer id to pass to the model, so bridator change
            // is ignored.
            if (ckB.Tag == null) return;

            // Convert.ToInt32 throws if the Tag is not numeric.
            model.SelezioneStampaCliente(Convert.ToInt32(ckB.Tag), true);
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            var ckB = sender as CheckBox;
            if (ckB.Tag == null) return;

            model.SelezioneStampaCliente(Convert.ToInt32(ckB.Tag), false);
        }


        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioneTutti(true);
        }

        private void btnDeSeleziona_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioneTutti(false);
        }
    }
}
