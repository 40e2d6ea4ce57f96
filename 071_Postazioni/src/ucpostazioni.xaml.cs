/*
 * Hosts the workstation list and forwards button actions to the view model passed in. A left click
 * on btnPulisci clears the user of the selected rows, and a right click on the same button deletes
 * them. btnEsci passes "Postazioni" to InfoGlobali.ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Postazioni.VVModel;

namespace Postazioni
{
    /// <summary>
    /// Logica di interazione per ucpostazioni.xaml
    /// </summary>
    public partial class UCPostazioni 
    {
        public UCPostazioni(PostazioniVVM model)
        {
            InitializeComponent();
            this.model= model;
            // XAML bindings resolve against the view model, including ListaPostazioni.
            this.DataContext= model;
        }

        private PostazioniVVM model = null;

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Postazioni");
        }

        private void btnPulisci_Click(object sender, RoutedEventArgs e)
        {
            model.PulisciPostazioni();
        }

        /// <summary>
        /// Deletion is reached only through the right button on the clear button.
        /// </summary>
        private void btnPulisci_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CancellaPostazioni();
        }
    }
}
