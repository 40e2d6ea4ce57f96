/*
 * Shows a notes dialog whose DataContext is the shared movement model, so the XAML bindings work
 * directly on that model and no separate copy exists.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System.Windows;
using Controlli;
using static System.Net.Mime.MediaTypeNames;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoGestioneNote.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoGestioneNote : Window
    {
        private MovimentiMagazzinoVVM model = null;
        public WPFMovimentiMagazzinoGestioneNote()
        {
        }
        public WPFMovimentiMagazzinoGestioneNote(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// OK only closes the window: nothing here copies or commits values, so any change reaches
        /// the model solely through the bindings.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
