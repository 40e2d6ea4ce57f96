/*
 * Email screen bound to the caller's shared AnagraficaOspitiVVM. Its buttons hand loading, file
 * generation and export to that model. The window stays open after each action, so the user can
 * load, then generate, then export in one session.
 */
using AnagraficaOspiti.VVModel;
using Controlli;
using Main;

using System.Windows;
using System.Windows.Controls;
using System.IO.Packaging;



namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiEmail.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiEmail: Window
    {
        AnagraficaOspitiVVM model;
        public WPFAnagraficaOspitiEmail(AnagraficaOspitiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Only delegates to the model; whatever file is produced comes from the model's current
        /// state.
        /// </summary>
        private void File_Click(object sender, RoutedEventArgs e)
        {
            model.GeneraFileEmail();
        }

        private void Esporta_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaFileEmail();
        }

        private void Carica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaEmail();
        }
    }
}
