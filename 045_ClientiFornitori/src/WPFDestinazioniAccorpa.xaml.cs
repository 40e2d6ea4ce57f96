/*
 * A window listing the delivery destinations that can be merged, bound to the shared view-model.
 * OK closes it and leaves the ticked destinations selected. Annulla resets Selezionato on every
 * ticked Clifordestinazioni before closing. No DialogResult is set, so whoever opened the window
 * reads the result only from the Selezionato flags in ListaDestinazioniAccorpabili.
 */
using ClientiFornitori.Model;
using ClientiFornitori.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per WPFDestinazioniAccorpa.xaml
    /// </summary>
    public partial class WPFDestinazioniAccorpa : Window
    {
        // -------------------------------------------
        // VARIABILI
        // -------------------------------------------
        private ClientiFornitoriVVM model;

        // -------------------------------------------
        // PROPERTIES
        // -------------------------------------------

        // -------------------------------------------
        // COSTRUTTORI
        // -------------------------------------------
        public WPFDestinazioniAccorpa(ClientiFornitoriVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // The window centres on the Owner window that the caller sets.
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        // -------------------------------------------
        // METODI
        // -------------------------------------------

        // -------------------------------------------
        // EVENTI
        // -------------------------------------------
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Only ticked entries are visited, and the flags sit on the view-model's own objects.
            // Two ticked destinations therefore end up unticked in the shared list after
            // cancelling.
            foreach (Clifordestinazioni item in this.model.ListaDestinazioniAccorpabili.Where(x => x.Selezionato))
                item.Selezionato = false;

            this.Close();
        }
    }
}
