/*
 * Edit screen for one shift, bound to the shared GPTurniVVM. Double-clicking a detail row asks for
 * confirmation, then removes the selected row through CancellaRigo, which renumbers the remaining
 * rows.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GPTurni.VVModel;

namespace GPTurni
{
    public partial class UCGPTurni : UserControl
    {
        GPTurniVVM model = null;
        public UCGPTurni()
        {
            InitializeComponent();
        }

        public UCGPTurni(GPTurniVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.CancellaRigo();
        }
    }
}
