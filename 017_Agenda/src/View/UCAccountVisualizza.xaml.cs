/*
 * Lists accounts from the view-model and reloads that list when the control is shown again after
 * the user opened or created an account. The Rivisualizza flag links the two click handlers to the
 * next Loaded event.
 */
using Agenda.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCAccountVisualizza.xaml
    /// </summary>
    public partial class UCAccountVisualizza : UserControl
    {
        public AgendaVVM model;
        /// <summary>
        /// Set when a handler navigates away from this view, so the next Loaded call refreshes the
        /// list once and then clears the flag.
        /// </summary>
        bool Rivisualizza = false;
        public UCAccountVisualizza(AgendaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.VisualizzaAccount();
        }

        public UCAccountVisualizza()
        {
            InitializeComponent();
        }

        private void lstvAccount_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAccount();
            Rivisualizza = true;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (Rivisualizza)
            {
                model.VisualizzaAccount();
                Rivisualizza = false;
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAccount();
            Rivisualizza = true;
        }
    }
}
