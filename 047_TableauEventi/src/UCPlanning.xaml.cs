/*
 * Planning view that hosts a toolbar, a central CalendarioPlanning and a PlanningLaterale side
 * panel, all built on the same PlanningEventiVVM. The model's AltezzaUC and LarghezzaUC are set
 * from the control's size before the child controls are created. The planning is redrawn on
 * Loaded, except the first time.
 */
using Controlli;
using Libreria;
using Main;
using System;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TableauEventi.ControlliPlanning;
using TableauEventi.Model;
using TableauEventi.ModelDG;
using TableauEventi.VVModel;

namespace TableauEventi
{
    /// <summary>
    /// Interaction logic for UCPlanning.xaml
    /// </summary>
    public partial class UCPlanning : UserControl
    {
        PlanningEventiVVM model;
        CalendarioPlanning calendario;
        PlanningLaterale laterale;

        public UCPlanning()
        {
            InitializeComponent();

        }

        /// <summary>
        /// Chains to the parameterless constructor so the XAML panels exist before children are
        /// added to them.
        /// </summary>
        public UCPlanning(PlanningEventiVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;

            InfoPage.ImpostaDimensioniSchermo(this);

            model.AltezzaUC = this.Height;

            // LarghezzaUC is 30 less than the control width, so a width of 1200 gives 1170.
            model.LarghezzaUC = this.Width - 30;

            calendario = new CalendarioPlanning(model);

            this.DataContext = model;

            InfoPage.ImpostaDimensioniSchermo(this);

            model.AltezzaUC = this.Height;

            model.LarghezzaUC = this.Width-30;

            laterale = new PlanningLaterale(model);

            ToolbarPlanning toolBar = new ToolbarPlanning(model);

            stkToolbar.Children.Add(toolBar);
            stkCentrale.Children.Add(calendario);
            stkLaterale.Children.Add(laterale);
        }

        private void UCPlanning_Loaded(object sender, RoutedEventArgs e)
        {
            // The first Loaded only clears swPrimaVolta. Later loads call VisualizzaPlanning under
            // a wait cursor, and only when AbilitaVisualizza is set.
            if (!model.swPrimaVolta)
            {
                Mouse.OverrideCursor = Cursors.Wait;
                if (model.AbilitaVisualizza) model.VisualizzaPlanning();
                Mouse.OverrideCursor = Cursors.Arrow;
            }
            else
                model.swPrimaVolta = false;
        }

        private void UCPlanning_Unloaded(object sender, RoutedEventArgs e)
        {
        }
        private void model_AggiornatoPlannig(object sender, EventArgs e)
        {
            laterale.Refresh();
        }
    }


}
