/*
 * Provides the sickness event view bound to the shared view model, where choosing a subtype
 * updates the focus and the button runs the event calculation.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniMalattia.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniMalattia : UserControl
    {
        CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniMalattia(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The model is assigned only after InitializeComponent, so the handler quits while it
            // is unset or when no subtype is selected.
            if (model == null)
                return;
            if (cmbSottotipo.SelectedItem == null)
                return;
            model.AttivaFocusMalattia();
        }

        private void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }
    }
}
