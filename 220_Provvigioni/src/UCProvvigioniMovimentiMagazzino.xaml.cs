/*
 * Binds the XAML to the shared view model through DataContext; the Loaded handler does nothing,
 * and exit asks the view model to close this screen.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino.Model;
using Provvigioni.Model;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioniMovimentiMagazzino.xaml
    /// </summary>
    public partial class UCProvvigioniMovimentiMagazzino : UserControl
    {
        private ProvvigioniVVM  model = null;

        /// <summary>
        /// No InitializeComponent, and model stays null; use the ProvvigioniVVM constructor.
        /// </summary>
        public UCProvvigioniMovimentiMagazzino()
        {
            
        }

        public UCProvvigioniMovimentiMagazzino(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }
    }
}
