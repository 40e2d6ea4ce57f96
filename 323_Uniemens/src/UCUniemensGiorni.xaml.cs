/*
 * WPF code-behind for a days list bound to the shared UniemensVVM. A double-click on a row makes
 * the model open the day detail page for the current selection.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGiorni.xaml
    /// </summary>
    public partial class UCUniemensGiorni : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGiorni()
        {
            this.InitializeComponent();
        }

        public UCUniemensGiorni(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // The view passes no argument, so the model must already hold the clicked row through
            // its bindings.
            this.model.VediPageUniemensdipendenteGiornoDettaglio();
        }
    }
}
