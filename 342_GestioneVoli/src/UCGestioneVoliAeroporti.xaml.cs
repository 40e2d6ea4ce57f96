/*
 * Airports page code-behind: it binds to the shared view model and turns each button or
 * double-click into one view-model call. New and edit move focus to the code box.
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
    /// Logica di interazione per UCGestioneVoliAeroporti.xaml
    /// </summary>
    public partial class UCGestioneVoliAeroporti : UserControl
    {



        private GestioneVoliVVM model = null;

        /// <summary>
        /// Leaves model and DataContext unset. The handlers below call model, and only the other
        /// constructor sets it.
        /// </summary>
        public UCGestioneVoliAeroporti()
        {
            InitializeComponent();


        }

        /// <summary>
        /// Uses the same view-model instance as the other pages, so edits and lists are shared
        /// between them.
        /// </summary>
        public UCGestioneVoliAeroporti(GestioneVoliVVM model)
        {
            InitializeComponent();


            this.model = model;

            this.DataContext = model;

        }

        /// <summary>
        /// Passes the page name "GestioneVoli" to InfoGlobali.ChiudiPagina.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneVoli");
        }




        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAeroporto();

            this.txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAeroporto();

        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAeroporto();
        }

        /// <summary>
        /// Double-clicking an empty area selects nothing and is ignored. Otherwise the selected
        /// airport is put into edit mode.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;

            model.ModificaAeroporto(listView1.SelectedItem as AeroPorti);

            this.txtCodice.Focus();
        }







    }
}
