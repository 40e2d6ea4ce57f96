/*
 * The resource-type list the page shows first. Loading hides the shared button panel and reloads
 * the list through CaricaTR, and a double-click on the list asks the view model to open the detail
 * view.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorsevisualizza.xaml
    /// </summary>
    public partial class UCTipologieRisorseVisualizza : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        public UCTipologieRisorseVisualizza()
        {
            InitializeComponent();
        }
        public UCTipologieRisorseVisualizza(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageTRVisualizza();
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden rather than Collapsed keeps the button row's layout space while the list is
            // shown.
            model.Pannello.Visibility = Visibility.Hidden;
            model.CaricaTR();
        }
    }
}
