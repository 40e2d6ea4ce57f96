/*
 * Toolbar for the planning. It uses the view model as its binding source and passes clicks on to
 * it. The week buttons move the model's DataInizio back or forward by seven days, or reset it to
 * DataLavoro. A wait cursor is shown while each assignment runs, so any work the model does in
 * that setter shows it.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TableauEventi.VVModel;

namespace TableauEventi.ControlliPlanning
{
    /// <summary>
    /// Interaction logic for ToolbarPlanning.xaml
    /// </summary>
    public partial class ToolbarPlanning : UserControl
    {
        PlanningEventiVVM model;
        public ToolbarPlanning(PlanningEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Visualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaPlanning();
        }

        private void settimanaprecedente(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            model.DataInizio = model.DataInizio.AddDays(-7);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void settimanacorrente(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            // Uses DataLavoro unchanged as the new start date.
            model.DataInizio = model.DataLavoro;
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void settimanasuccessiva(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            model.DataInizio = model.DataInizio.AddDays(7);
            Mouse.OverrideCursor = Cursors.Arrow;

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.TableauEventi();
        }
    }
}
