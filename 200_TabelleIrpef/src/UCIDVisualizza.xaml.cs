/*
 * A user control that lists ID data from the shared view model. Loading it calls CaricaID, and a
 * double-click on the list calls VediPageID, so the model decides what is shown next.
 */
using TabelleIrpef.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for UCIDVisualizza.xaml
    /// </summary>
    public partial class UCIDVisualizza : UserControl
    {
        TabelleIrpefVVM model = null;
        public UCIDVisualizza()
        {
            InitializeComponent();
        }

        public UCIDVisualizza(TabelleIrpefVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { 
            model.CaricaID();
        }

        /// <summary>
        /// No row or event data goes to the model, so VediPageID works only from the model's own
        /// state.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageID();
        }
    }
}
