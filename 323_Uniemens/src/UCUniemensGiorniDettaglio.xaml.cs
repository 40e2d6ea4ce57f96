/*
 * WPF code-behind for the day detail view, bound to the shared UniemensVVM. A double-click on its
 * list calls the same model method as the days list.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGiorniDettaglio.xaml
    /// </summary>
    public partial class UCUniemensGiorniDettaglio : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGiorniDettaglio()
        {
            this.InitializeComponent();
        }

        public UCUniemensGiorniDettaglio(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // This re-enters VediPageUniemensdipendenteGiornoDettaglio, so which record opens
            // depends only on the model's current selection.
            this.model.VediPageUniemensdipendenteGiornoDettaglio();
        }
    }
}
