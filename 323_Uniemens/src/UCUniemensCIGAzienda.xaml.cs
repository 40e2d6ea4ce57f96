/*
 * Shows the company CIG list bound to the shared view model, loading it on each Loaded event and
 * opening the detail page on double-click.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCIGAzienda : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensCIGAzienda()
        {
            InitializeComponent();
        }

        public UCUniemensCIGAzienda(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loaded fires again whenever the control re-enters the visual tree, so the list is
            // reloaded each time.
            model.CaricaUniemensCIGAziende();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensCIGAziendaDettaglio();
        }
    }
}
