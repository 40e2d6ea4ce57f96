/*
 * Shows the profile list bound to the shared view model and forwards its actions. New goes through
 * Aggiungi, while edit and double-click open the editor on the current ProfiloCorrente. Exit
 * closes the Profili page.
 */
using System.Windows;
using System.Windows.Controls;
using Profili.VVModel;
using Libreria;
using System.Windows.Input;

namespace Profili
{
    /// <summary>
    /// Logica di interazione per UCProfiliVisualizza.xaml
    /// </summary>
    public partial class UCProfiliVisualizza : UserControl
    {
        private ProfiliVVM model = null;
        public UCProfiliVisualizza()
        {

        }

        public UCProfiliVisualizza(ProfiliVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            // The editor reads ProfiloCorrente.ListaModuli, so a profile must be current before
            // this runs.
            model.VediPageProfili();
        }

        private void lstVModuli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageProfili();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Profili");
        }

    }
}
