using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Agenti
{
    /// <summary>
    /// The part's start: the agents' list of AgentiVVM (filter, list, new agent), from which
    /// UCAgentiGestione opens through the view model's stack of views.
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.AgentiVVM model = null;

        public Page1()
        {
            InitializeComponent();
            model = new VVModel.AgentiVVM(new DataAccess.AgentiProvider());
            DataContext = model;
            // The list sits at the bottom of the stack, so leaving the detail view returns to it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucAgenti);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void lstAgenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAgenti.SelectedItem == null)
                return;
            model.Modifica((Model.ListaAgenti)lstAgenti.SelectedItem);
        }
    }
}
