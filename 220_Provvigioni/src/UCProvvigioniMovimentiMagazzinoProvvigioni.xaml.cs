/*
 * Binds to the shared view model and lists article rows in lstProvvigionearticolo. Double-clicking
 * a row sends it to InputProvvigioneArticolo as Movimentimagazzinoarticoli, and exit asks the view
 * model to close this screen.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino.Model;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioniMovimentiMagazzinoProvvigioni.xaml
    /// </summary>
    public partial class UCProvvigioniMovimentiMagazzinoProvvigioni : UserControl
    {
        private ProvvigioniVVM model = null;

        /// <summary>
        /// Leaves the XAML unloaded and model null; only the ProvvigioniVVM constructor gives the
        /// handlers a model to call.
        /// </summary>
        public UCProvvigioniMovimentiMagazzinoProvvigioni()
        {
            
        }

        public UCProvvigioniMovimentiMagazzinoProvvigioni(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        /// <summary>
        /// Nothing runs on load, so no control gets initial focus from this code.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }
        private void lstProvvigioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The handler reads lstProvvigionearticolo, whatever bridator own name says; a non-article
            // row is passed on as null.
            if (lstProvvigionearticolo.SelectedItem == null)
                return;
            model.InputProvvigioneArticolo(lstProvvigionearticolo.SelectedItem as Movimentimagazzinoarticoli);
        }
    }
}
