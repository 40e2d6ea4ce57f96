/*
 * Hosts the payroll-item statistics screens. It builds one data provider and one view model, and
 * wraps the view model in the list control. It then seeds the view model's ListaUC stack with that
 * control before adding the control to the page grid.
 */
using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using StatisticaVociCedolino.VVModel;
using StatisticaVociCedolino.DataAccess;
using StatisticaVociCedolino.Model;
using Libreria;

namespace StatisticaVociCedolino
{
    public partial class Page1 : Page
    {
        StatisticaVociCedolinoVVM model = null;
        public Page1()
        {
            InitializeComponent();
            StatisticaVociCedolinoProvider dataProvider = new StatisticaVociCedolinoProvider();
            // The list screen and every screen it opens share this one view model and bridator data
            // provider.
            model = new StatisticaVociCedolinoVVM(dataProvider);
            UCStatisticaVociCedolino ucStatisticaVociCedolino = new UCStatisticaVociCedolino(model);
            // The 20 is only the stack's initial capacity, so pushing more controls grows it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucStatisticaVociCedolino);
            this.zenrelorGrid1.Children.Add(ucStatisticaVociCedolino);
        }
    }
}
