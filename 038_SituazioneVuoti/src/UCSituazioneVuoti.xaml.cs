/*
 * User control for the empties screen. The view model passed in is kept and becomes the
 * DataContext, so bindings act on that shared instance. The buttons forward to model.Stampa or
 * model.Esistenza, or close the page through InfoGlobali.ChiudiPagina.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using SituazioneVuoti.VVModel;

namespace SituazioneVuoti
{
    /// <summary>
    /// Logica di interazione per UCSituazioneVuoti.xaml
    /// </summary>
    public partial class UCSituazioneVuoti : System.Windows.Controls.UserControl
    {
        private SituazioneVuotiVVM model = null;

        public UCSituazioneVuoti(SituazioneVuotiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;


        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("SituazioneVuoti");
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Outside debug mode the existences button is collapsed, so Esistenza can be started
            // only in debug mode. Focus then goes to the clifor combo.
            if (InfoGlobali.ModalitaDebug == false)
                btnEsistenze.Visibility = Visibility.Collapsed;

            cboClifor.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();

        }

        private void btnEsistenze_Click(object sender, RoutedEventArgs e)
        {
            model.Esistenza();

        }
    }
}
