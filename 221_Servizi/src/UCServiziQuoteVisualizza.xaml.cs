/*
 * A list of service quotas that reloads from the view model each time it is loaded. A double-click
 * asks the view model to open the detail page.
 */
using Servizi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Servizi
{        
    public partial class UCServiziQuoteVisualizza : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziQuoteVisualizza()
        {
            InitializeComponent();
        }
        public UCServiziQuoteVisualizza(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaServiziQuote();
        }

        private void lstServiziReparti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // This handler does not check the list selection. The view model works from its own
            // state.
            model.VediPageServizioQuoteVisualizza();
        }        
    }
}
