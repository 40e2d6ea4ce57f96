/*
 * Window bound to the shared view model that handles buttons carrying a Reserv as
 * CommandParameter. Each handler first copies that reservation into the model's
 * PrenotazioniCMCorrente, because the follow-up calls take no reservation argument and work on the
 * model's current one. Assegna then opens a modal assignment window over the same model, and
 * Arrivato calls CoverManagerPost with "S".
 */
using GestionePuntiAddebito.VVModel;
using LibreriaWS.Models.CoverManager;
using System.Windows;
using System.Windows.Controls;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per WCoverManager.xaml
    /// </summary>
    public partial class WCoverManager : Window
    {
        private GestionePuntiAddebitoVVM vvmodel;
        public WCoverManager(GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.DataContext = model;
            vvmodel = model;
        }

        /// <summary>
        /// Only closes the window; any changes have already been made on the shared model.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        private void btnAssegna_Click(object sender, RoutedEventArgs e)
        {
            if (sender is Button)
            {
                Button b = (Button)sender;
                // Clicks whose CommandParameter is not a Reserv, including null, do nothing.
                if (b != null && b.CommandParameter is Reserv)
                {
                    vvmodel.PrenotazioniCMCorrente = (Reserv)b.CommandParameter;
                    // The dialog receives only the model, so the chosen reservation reaches it
                    // through PrenotazioniCMCorrente.
                    WCoverManagerAssegnazione wce = new WCoverManagerAssegnazione(vvmodel);
                    wce.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                    // ShowDialog blocks this handler until the assignment window closes.
                    wce.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Marks the clicked reservation as arrived; when bridator status is already "3" no post is
        /// sent, so repeated clicks do not repeat the request.
        /// </summary>
        private void btnArrivato_Click(object sender, RoutedEventArgs e)
        {
            if (sender is Button)
            {
                Button b = (Button)sender;
                if (b != null && b.CommandParameter is Reserv)
                {
                    // The current reservation is replaced even when no post follows.
                    vvmodel.PrenotazioniCMCorrente = (Reserv)b.CommandParameter;
                    // CoverManagerPost gets no reservation, so it depends on the assignment on the
                    // line above.
                    if (vvmodel.PrenotazioniCMCorrente.status != "3") vvmodel.CoverManagerPost("S");
                }
            }
        }
    }
}
