/*
 * Shows the calculation view model through bindings in a window whose only code is closing. The
 * button handler just closes it, leaving any edits made through the bindings in the model.
 */
using Model = CalcoloCedolini.Model;
using System.Windows;
using System.Windows.Controls;
using VVModel = CalcoloCedolini.VVModel;
using Controlli;
using System.Windows.Threading;
using Libreria;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for WPFCISOA.xaml
    /// </summary>
    public partial class WPFCISOA : Window
    {
        VVModel.CalcoloCedoliniVVM model;

        public WPFCISOA(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
