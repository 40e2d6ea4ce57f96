/*
 * Provides the injury event view bound to the shared view model, where the button runs the event
 * calculation and the check box updates the focus.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniInfortunio.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniInfortunio : UserControl
    {
        CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniInfortunio(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }

        /// <summary>
        /// Checking and unchecking both call the same method, so the focus is set again on each
        /// change of the box.
        /// </summary>
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            model.AttivaFocusInfortunio();
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            model.AttivaFocusInfortunio();
        }
    }
}
