/*
 * Window listing appointments bound to an AgendaVVM; double-clicking an entry navigates to it when
 * it is an appointment, and the close button also tells the model to close.
 */
using Agenda.Model;
using System.Windows;
using System.Windows.Controls;

namespace Agenda
{
    public partial class WPFAppuntamenti : Window
    {
        Agenda.VVModel.AgendaVVM model;

        public WPFAppuntamenti(Agenda.VVModel.AgendaVVM model)
        {
            this.model = model;

            this.DataContext = model;
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            ListView l = sender as ListView;

            if (l.SelectedItem != null)
            {
                VistaAppuntamenti v = l.SelectedItem as VistaAppuntamenti;

                // Only "APP" entries navigate; any other selected entry just closes the window.
                if (v.Tipo == "APP")
                    model.VaiAdAppuntamento(v.Id);

                this.Close();
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The window closes before model.Chiudi runs.
            this.Close();

            model.Chiudi();
        }
    }
}
