/*
 * List screen of all shifts, bound to the shared GPTurniVVM. Each time the control is loaded, it
 * queries the shift list again. A double-click opens the edit screen through VediPageUCGPTurni,
 * which works on the shift held in GPTurniCorrente.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GPTurni.VVModel;


namespace GPTurni
{
    public partial class UCGPTurniVisualizza : UserControl
    {
        GPTurniVVM model = null;
        public UCGPTurniVisualizza()
        {
            InitializeComponent();
        }

        public UCGPTurniVisualizza(GPTurniVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaListaGPTurni();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUCGPTurni();
        }

    }

}
