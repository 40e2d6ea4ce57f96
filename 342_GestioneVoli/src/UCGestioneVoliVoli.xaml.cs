/*
 * Flights page code-behind: it binds to the shared view model and turns each button or
 * double-click into one flight call on it. New and edit move focus to the code box.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneVoli.Model;
using Libreria;
using GestioneVoli.VVModel;

namespace GestioneVoli
{
    /// <summary>
    /// Logica di interazione per UCGestioneVoliVoli.xaml
    /// </summary>
    public partial class UCGestioneVoliVoli : UserControl
    {



        private GestioneVoliVVM model = null;

        /// <summary>
        /// Leaves model and DataContext unset. The handlers below call model, and only the other
        /// constructor sets it.
        /// </summary>
        public UCGestioneVoliVoli()
        {
            InitializeComponent();


        }

        /// <summary>
        /// Uses the view-model instance shared with the airports page, so the airport list read
        /// there is the same one used here.
        /// </summary>
        public UCGestioneVoliVoli(GestioneVoliVVM model)
        {
            InitializeComponent();


            this.model = model;

            this.DataContext = model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneVoli");
        }




        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiVolo();

            this.txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaVolo();

        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaVolo();
        }

        /// <summary>
        /// List rows are VisualizzazioneVoli. ModificaVolo copies the chosen row into a plain Voli
        /// for editing.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;

            model.ModificaVolo(listView1.SelectedItem as VisualizzazioneVoli);

            this.txtCodice.Focus();
        }







    }
}
