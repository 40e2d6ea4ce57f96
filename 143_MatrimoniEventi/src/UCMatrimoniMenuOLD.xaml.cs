/*
 * Code-behind for a menu list bound to the shared MatrimoniEventiVVM. Adding and deleting menu
 * entries go through the view model. Creating or editing a menu opens a MenuHotel page in the main
 * window, passing the event's structure id or the menu id.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per UCMatrimoniMenuOLD.xaml
    /// </summary>
    public partial class UCMatrimoniMenuOLD : UserControl
    {
        MatrimoniEventi.VVModel.MatrimoniEventiVVM model;

        public UCMatrimoniMenuOLD(VVModel.MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            object s= Main.MainWindow.NuovaPagina("MenuHotel", "AggiungiEsterno", model.EventoCorrente.IdStruttura);
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungAMenu();
        }

        private void CancellaMenu(object sender, MouseButtonEventArgs e)
        {
            // A click with no selected row does nothing; a selected item of another type reaches
            // CancellaMenuEvento as null.
            if (listView1.SelectedItem != null)
            {
                MenuEvento mi = listView1.SelectedItem as MenuEvento;
                model.CancellaMenuEvento(mi);
            }
        }

        private void ModificaMenu(object sender, RoutedEventArgs e)
        {
            Controlli.Button b = sender as Controlli.Button;
            // The menu id comes from the button's Tag; a Tag that is not an int gives null.
            int? idmenu = b.Tag as int?;
            object s = Main.MainWindow.NuovaPagina("MenuHotel", "ModificaEsterno", idmenu);
        }
    }
}
