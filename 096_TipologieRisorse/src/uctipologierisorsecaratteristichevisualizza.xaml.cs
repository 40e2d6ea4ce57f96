/*
 * Lists characteristics from the shared view model. Each load asks the view model to reload the
 * list through CaricaTRC, and a double-click on the list asks it to show the detail view.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorsecaratteristichevisualizza.xaml
    /// </summary>
    public partial class UCTipologieRisorseCaratteristicheVisualizza : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        public UCTipologieRisorseCaratteristicheVisualizza()
        {
            InitializeComponent();
        }
        public UCTipologieRisorseCaratteristicheVisualizza(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageTRCVisualizza();
        }
        /// <summary>
        /// Loaded fires again each time the control is put back into the visual tree, so the list
        /// is refreshed on every return to it.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaTRC();
        }
    }
}
