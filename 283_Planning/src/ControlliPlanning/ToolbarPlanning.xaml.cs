using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Planning.VVModel;

namespace Planning.ControlliPlanning
{
    /// <summary>
    /// The planning's bar: property, grouping, types and features shown, the first day, the zoom,
    /// the crosshair, the reload and the print.
    /// </summary>
    public partial class ToolbarPlanning : UserControl
    {
        PlanningVVM model;

        public ToolbarPlanning(PlanningVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Visualizza_Click(object sender, RoutedEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            model.VisualizzaPlanning();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void settimanaprecedente(object sender, RoutedEventArgs e)
        {
            model.DataInizio = model.DataInizio.AddDays(-7);
        }

        private void settimanacorrente(object sender, RoutedEventArgs e)
        {
            model.DataInizio = model.DataLavoro;
        }

        private void settimanasuccessiva(object sender, RoutedEventArgs e)
        {
            model.DataInizio = model.DataInizio.AddDays(7);
        }

        private void ZoomPiu_Click(object sender, RoutedEventArgs e)
        {
            model.CoefficienteZoom++;
        }

        private void ZoomMeno_Click(object sender, RoutedEventArgs e)
        {
            // The font goes down one point a step, and no lower than at zoom 1.
            if (model.CoefficienteZoom > 1)
                model.CoefficienteZoom--;
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }
    }
}
