/*
 * Edit form for the current channel, bound to the shared CanaliVVM. It shows the Sigla label and
 * box only when the channel's type is "C" and hides them otherwise, checking again on load and on
 * every combo selection change. The merge button works only for channels already saved.
 */
using Canali.DataAccess;
using Canali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Canali
{
    /// <summary>
    /// Logica di interazione per UCCanali.xaml
    /// </summary>
    public partial class UCCanali : UserControl
    {
        CanaliVVM model = null;
        public UCCanali()
        {
            InitializeComponent();
        }

        public UCCanali(CanaliVVM model) : this()
        {
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
            AbilitaCampi();
        }

        void AbilitaCampi()
        {
            // With no current channel the visibility of the Sigla fields is left as it is.
            if (model.CanaleCorrente != null)
            {
                // The check reads the model's Tipo, so the combo binding must have updated
                // CanaleCorrente before SelectionChanged runs for the new value to count.
                if (model.CanaleCorrente.Tipo == "C")
                {
                    lblSigla.Visibility = Visibility.Visible;
                    txtSigla.Visibility = Visibility.Visible;
                }
                else
                {
                    lblSigla.Visibility = Visibility.Collapsed;
                    txtSigla.Visibility = Visibility.Collapsed;
                }
            }
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            AbilitaCampi();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a channel not yet saved, so there is nothing to merge into.
            if (model.CanaleCorrente.Id == 0) return;
            model.Accorpa();
        }
    }
}
