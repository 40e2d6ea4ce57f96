/*
 * Builds the page's view model from a new AgendaProvider, creates a UCAgenda on it, pushes that
 * control as the first entry of the model's control stack, and shows it in grid1.
 */
using System.Collections;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Agenda;
using Agenda.DataAccess;
using Agenda.VVModel;
using UserControl = System.Windows.Controls.UserControl;
using Label = System.Windows.Controls.Label;
using Libreria;


namespace Agenda
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private AgendaVVM model = null;
        public AgendaVVM Model
        {
            get { return model; }
        }
        public Page1()
        {
            
            // Must run before grid1 is used below, since it creates the controls declared in XAML.
            InitializeComponent();
            AgendaProvider agendaProvider = new AgendaProvider();

            model = new AgendaVVM(agendaProvider);

            UCAgenda ucAgenda = new UCAgenda(model);


            // The capacity of 20 only presizes the stack, which still grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push((UserControl)ucAgenda);

            grid1.Children.Add((UserControl)ucAgenda);



        }
    }
}
