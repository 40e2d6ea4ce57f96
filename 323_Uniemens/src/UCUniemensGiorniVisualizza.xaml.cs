/*
 * WPF code-behind for the view that lists days, with the shared UniemensVVM as DataContext. A
 * double-click on the list asks the model to open the page for one day.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGiorniVisualizza.xaml
    /// </summary>
    public partial class UCUniemensGiorniVisualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGiorniVisualizza()
        {
            this.InitializeComponent();
        }

        public UCUniemensGiorniVisualizza(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // This calls VediPageUniemensdipendenteGiorno, a different method from the one the two
            // Giorni views call, so it leads to the day level.
            this.model.VediPageUniemensdipendenteGiorno();
        }
    }
}
