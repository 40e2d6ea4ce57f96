/*
 * Binds the monthly CIG form to the shared view model, sets up the month field on load depending
 * on whether a month is already set, and opens the week page on a list double-click.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCIG : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensCIG()
        {
            InitializeComponent();
        }

        public UCUniemensCIG(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtAnnomese.Focus();
            // An existing month locks the field and loads bridator weeks; an empty month stays editable
            // for entry.
            if (!string.IsNullOrEmpty(model.UniemensCIGAnnomese))
            {
                txtAnnomese.IsEnabled = false;
                model.CaricaUniemensdipCIGSettimane();
            }
        }

        /// <summary>
        /// No item or position is passed on, so VediPageUniemensdipCIGSettimana gets nothing from
        /// the click itself.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensdipCIGSettimana();
        }
    }
}
