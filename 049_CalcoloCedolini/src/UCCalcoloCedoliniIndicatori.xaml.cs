/*
 * Shows the payslip indicators bound to the shared view model and recalculates the counters when
 * the view is unloaded.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniIndicatori.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniIndicatori : UserControl
    {
        CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniIndicatori(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            // The counters are recalculated only if a current payslip type is set.
            if (model.CedolinitipiCorrente != null)
                model.CalcolaContatori();
        }
    }
}
