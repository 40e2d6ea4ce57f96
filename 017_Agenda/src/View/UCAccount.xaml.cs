/*
 * Hosts the account editing view: the constructor that takes a view-model binds it as DataContext,
 * and on load the email field gets keyboard focus.
 */
using Agenda.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCAccount.xaml
    /// </summary>
    public partial class UCAccount : UserControl
    {
        public AgendaVVM model;
        public UCAccount(AgendaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Leaves model and DataContext unset.
        /// </summary>
        public UCAccount()
        {
            InitializeComponent();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtIndirizzoEmail.Focus();
        }
    }
}
