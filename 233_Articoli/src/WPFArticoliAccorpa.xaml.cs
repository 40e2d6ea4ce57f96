/*
 * Centered dialog over model.ListaArticoliAccorpabili. OK closes and keeps each entry's
 * Selezionato flag as the user left it. Cancel clears every flag first, so no entry stays
 * selected. Neither button sets DialogResult.
 */
using System.Windows;
using System.Windows.Controls;
using Articoli.Model;
using Articoli.VVModel;
using LibreriaStampe;
using Controlli;


namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliAccorpa.xaml
    /// </summary>
    public partial class WPFArticoliAccorpa : Window
    {

        ArticoliVVM model = null;
        public WPFArticoliAccorpa(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // No null check here, so the list must exist when cancel is pressed.
            foreach (ArticoliAccorpabili a in model.ListaArticoliAccorpabili)
                a.Selezionato = false;
            this.Close();
        }
    }
}
