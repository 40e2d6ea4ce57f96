/*
 * Code-behind for the main user control. The constructor that takes a model makes it the
 * DataContext, and the three button handlers close the page, run the main print, or run the
 * summary print on that model. The parameterless constructor leaves model null, so the print
 * buttons work only after the other constructor.
 */
using ContiInCasa.VVModel;
using Main;
using System.Windows;
using System.Windows.Controls;

namespace ContiInCasa
{
    /// <summary>
    /// Logica di interazione per UCContiInCasa.xaml
    /// </summary>
    public partial class UCContiInCasa : UserControl
    {
        private ContiInCasaVVM model = null;
        public UCContiInCasa()
        {
            InitializeComponent();
        }
        public UCContiInCasa(ContiInCasaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The summary button stays visible only when the licence value equals "862" exactly;
            // any other value, null included, collapses it.
            if (Libreria.InfoGlobali.LicenzaUso != "862")
                btnRiepilogo.Visibility = Visibility.Collapsed;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("ContiInCasa");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnRiepilogo_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRiepilogo();
        }

    }
}
