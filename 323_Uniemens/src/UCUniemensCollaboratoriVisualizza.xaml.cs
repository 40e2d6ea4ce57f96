/*
 * Shows a list bound to a shared UniemensVVM: on load the model loads the collaborator records,
 * takes this control's height and hides its side panel, and a double-click asks the model to open
 * the record page.
 */
using Controlli;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensCollaboratoriVisualizza.xaml
    /// </summary>
    public partial class UCUniemensCollaboratoriVisualizza : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensCollaboratoriVisualizza()
        {
            InitializeComponent();
        }
        public UCUniemensCollaboratoriVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CaricaUniemensCollaboratori();
            // this.Height is the height set on the control in XAML or code; WPF gives NaN when
            // none is set, not the rendered size.
            model.AltezzaPannello = this.Height;

            model.Pannello.Visibility = System.Windows.Visibility.Hidden;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageUniemensCollaboratori();
        }
    }
}
