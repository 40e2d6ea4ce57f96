/*
 * List control for meal types that binds to the shared view model, reloads the data whenever it is
 * loaded and opens the editor on a double click.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Controlli;

using TipologiaPasti.VVModel;

namespace TipologiaPasti
{
    public partial class UCTipologiaPastiVisualizza : UserControl
    {
        private TipologiaPastiVVM model = null;

        public UCTipologiaPastiVisualizza()
        {
            InitializeComponent();
        }

        public UCTipologiaPastiVisualizza(TipologiaPastiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageTPVisualizza();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // CaricaTP replaces both ListaTP and ListaTPView, so the list reflects the database
            // each time Loaded fires.
            model.CaricaTP();
        }
    }
}
