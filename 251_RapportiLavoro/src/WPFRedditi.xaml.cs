/*
 * Dialog for editing income records on a shared RapportiLavoroVVM. The constructor binds the view
 * model and asks it to load the years. Each button hands its work to the model. Update and delete
 * close the window afterwards, while new keeps it open so the fresh record can be filled in.
 */
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for WPFRedditi.xaml
    /// </summary>
    public partial class WPFRedditi : Window
    {
        private RapportiLavoroVVM model;
        public WPFRedditi(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // This runs on every opening, after the data context has been set.
            model.CaricaAnniRedditi();
        }

        private void btnAggiornaReddito_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaReddito();
            Close();
        }

        private void btnCancellaReddito_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaReddito();
            Close();
        }

        private void btnEsciReddito_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnNuovoReddito_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoReddito();
        }
    }
}
