/*
 * List page for banca ore entries, bound to the shared view model that loads the rows and opens
 * the detail page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BancaOre
{
    /// <summary>
    /// Logica di interazione per UCBancaOreVisualizza.xaml
    /// </summary>
    public partial class UCBancaOreVisualizza : UserControl
    {
        VVModel.BancaOreVVM model = null;
        public UCBancaOreVisualizza()
        {
            InitializeComponent();
        }
        public UCBancaOreVisualizza(VVModel.BancaOreVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Runs on every Loaded event, so the list is fetched again from the database each time
            // instead of reusing an earlier load.
            model.CaricaBancaOre();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Opens the detail page for whatever BancaOreCorrente currently holds; this handler
            // does not set the selection itself.
            model.VediPageUCBancaOre();
        }
    }
}
