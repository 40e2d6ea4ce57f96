/*
 * Binds a screen to the shared view model. On load the model sets its focus, and leaving the days
 * field asks the model to recompute pay. The parameterless constructor only builds the controls,
 * while the other constructor also sets the model that both handlers use.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniDmag.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniDmag : UserControl
    {
        private CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniDmag()
        {
            InitializeComponent();
        }

        public UCCalcoloCedoliniDmag(CalcoloCedoliniVVM model)
        {


            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.FocusCedoliniDmag();
        }

        private void txtGiorni_LostFocus(object sender, RoutedEventArgs e)
        {
            model.RetribuzioneCedoliniDmag();
        }

    }
}
