/*
 * Main entry control. It takes the shared view model as its data context and turns its three
 * buttons into calls on it: one computes a fee, one moves to fee management and one closes the
 * page.
 */
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel.DataAnnotations;
using CalcoloParcellazione.DataAccess;
using Microsoft.EntityFrameworkCore;
using CalcoloParcellazione.Model;


namespace CalcoloParcellazione
{
    public partial class UCCalcoloParcellazione : UserControl
    {
        CalcoloParcellazioneVVM model = null;

        /// <summary>
        /// Leaves model null, so the click handlers work only on instances built with the
        /// constructor that takes the view model.
        /// </summary>
        public UCCalcoloParcellazione()
        {
            this.InitializeComponent();
        }

        public UCCalcoloParcellazione(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator registered name, not just this control.
            Libreria.InfoGlobali.ChiudiPagina("CalcoloParcellazione");
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaParcella();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.GestioneParcelle();
        }
    }
}
