/*
 * Dialog for choosing a user's enabled groups, bound to UtentiVVM so its ListaDatabase and
 * selections come from the view model.
 */
using System.Windows;
using System.Windows.Controls;

using Utenti.VVModel;
using Utenti.Model;

namespace Utenti
{
    /// <summary>
    /// Logica di interazione per WPFAbilitaGruppi.xaml
    /// </summary>
    public partial class WPFAbilitaGruppi : Window
    {

        UtentiVVM model;

        public WPFAbilitaGruppi(UtentiVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;

        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            // Saves only the selected entries through the view model, then closes.
            model.AggiornaGruppi();
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }
    }
}
