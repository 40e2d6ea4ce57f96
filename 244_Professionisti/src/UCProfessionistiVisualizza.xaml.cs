/*
 * Code-behind for the list control that the start page shows first, bound to the shared view
 * model. Double-clicking the list asks the model to show a professional's page.
 */
using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per UCProfessionistiVisualizza.xaml
    /// </summary>
    public partial class UCProfessionistiVisualizza : UserControl
    {
        ProfessionistiVVM model = null;
        public UCProfessionistiVisualizza()
        {
            InitializeComponent();
        }
        public UCProfessionistiVisualizza(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageProfessionista();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Each load of this control hides the model's button panel, including right after the
            // start page has set the active button.
            model.Pannello.Visibility = Visibility.Hidden;
        }
    }
}
